Option Compare Text

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(True),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("tblAuftrag_Rechnungen"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class tblAuftrag_Rechnungen
    Inherits Global.System.Data.DataSet
    
    Private tableAuftrag_Rechnungen As Auftrag_RechnungenDataTable
    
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
            If (Not (ds.Tables("Auftrag_Rechnungen")) Is Nothing) Then
                MyBase.Tables.Add(New Auftrag_RechnungenDataTable(ds.Tables("Auftrag_Rechnungen")))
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
    Public ReadOnly Property Auftrag_Rechnungen() As Auftrag_RechnungenDataTable
        Get
            Return Me.tableAuftrag_Rechnungen
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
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
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As tblAuftrag_Rechnungen = CType(MyBase.Clone,tblAuftrag_Rechnungen)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Auftrag_Rechnungen")) Is Nothing) Then
                MyBase.Tables.Add(New Auftrag_RechnungenDataTable(ds.Tables("Auftrag_Rechnungen")))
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
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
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
        Me.tableAuftrag_Rechnungen = CType(MyBase.Tables("Auftrag_Rechnungen"),Auftrag_RechnungenDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAuftrag_Rechnungen) Is Nothing) Then
                Me.tableAuftrag_Rechnungen.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "tblAuftrag_Rechnungen"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/tblAuftrag_Rechnungen.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableAuftrag_Rechnungen = New Auftrag_RechnungenDataTable()
        MyBase.Tables.Add(Me.tableAuftrag_Rechnungen)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeAuftrag_Rechnungen() As Boolean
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
        Dim ds As tblAuftrag_Rechnungen = New tblAuftrag_Rechnungen()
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
    Public Delegate Sub Auftrag_RechnungenRowChangeEventHandler(ByVal sender As Object, ByVal e As Auftrag_RechnungenRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Auftrag_RechnungenDataTable
        Inherits Global.System.Data.TypedTableBase(Of Auftrag_RechnungenRow)
        
        Private columnRechnung_AuftragNr As Global.System.Data.DataColumn
        
        Private columnRechDatum As Global.System.Data.DataColumn
        
        Private columnErläuterung As Global.System.Data.DataColumn
        
        Private _columnRechBetrag_Brutto_ As Global.System.Data.DataColumn
        
        Private columnLfdNr As Global.System.Data.DataColumn
        
        Private columnHauswährung As Global.System.Data.DataColumn
        
        Private columnDruckwährung As Global.System.Data.DataColumn
        
        Private _columnRechBetrag_Netto_ As Global.System.Data.DataColumn
        
        Private columnMwSt As Global.System.Data.DataColumn
        
        Private columnAusgabeBez As Global.System.Data.DataColumn
        
        Private columnAbzugBetrag As Global.System.Data.DataColumn
        
        Private columnAB_Netto As Global.System.Data.DataColumn
        
        Private columnNetto As Global.System.Data.DataColumn
        
        Private columnRechnungNr As Global.System.Data.DataColumn
        
        Private columnMwSt_Satz As Global.System.Data.DataColumn
        
        Private columnVonAufmassBlatt As Global.System.Data.DataColumn
        
        Private columnBisAufmassBlatt As Global.System.Data.DataColumn
        
        Private columnMwStArt As Global.System.Data.DataColumn
        
        Private columnRechnungGedruckt As Global.System.Data.DataColumn
        
        Private columnGegenkonto As Global.System.Data.DataColumn
        
        Private columnWechselkurs As Global.System.Data.DataColumn
        
        Private columnWechselkursPJWährung As Global.System.Data.DataColumn
        
        Private columnRechBetragBrutto_DW As Global.System.Data.DataColumn
        
        Private columnRechBetragNetto_DW As Global.System.Data.DataColumn
        
        Private columnMWSTBetrag_DW As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Auftrag_Rechnungen"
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
        Public ReadOnly Property Rechnung_AuftragNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRechnung_AuftragNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RechDatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRechDatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ErläuterungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErläuterung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _RechBetrag_Brutto_Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRechBetrag_Brutto_
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LfdNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLfdNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HauswährungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHauswährung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DruckwährungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDruckwährung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _RechBetrag_Netto_Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRechBetrag_Netto_
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MwStColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMwSt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AusgabeBezColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAusgabeBez
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AbzugBetragColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAbzugBetrag
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AB_NettoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAB_Netto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NettoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNetto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RechnungNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRechnungNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MwSt_SatzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMwSt_Satz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VonAufmassBlattColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVonAufmassBlatt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BisAufmassBlattColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBisAufmassBlatt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MwStArtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMwStArt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RechnungGedrucktColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRechnungGedruckt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GegenkontoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGegenkonto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property WechselkursColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWechselkurs
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property WechselkursPJWährungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWechselkursPJWährung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RechBetragBrutto_DWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRechBetragBrutto_DW
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RechBetragNetto_DWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRechBetragNetto_DW
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MWSTBetrag_DWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMWSTBetrag_DW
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Auftrag_RechnungenRow
            Get
                Return CType(Me.Rows(index),Auftrag_RechnungenRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Auftrag_RechnungenRowChanging As Auftrag_RechnungenRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Auftrag_RechnungenRowChanged As Auftrag_RechnungenRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Auftrag_RechnungenRowDeleting As Auftrag_RechnungenRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Auftrag_RechnungenRowDeleted As Auftrag_RechnungenRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddAuftrag_RechnungenRow(ByVal row As Auftrag_RechnungenRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddAuftrag_RechnungenRow(ByVal Rechnung_AuftragNr As String, ByVal RechDatum As Date, ByVal Erläuterung As String, ByVal _RechBetrag_Brutto_ As Double, ByVal LfdNr As Integer, ByVal Hauswährung As Short, ByVal Druckwährung As Short, ByVal _RechBetrag_Netto_ As Double, ByVal MwSt As Double, ByVal AusgabeBez As String, ByVal AbzugBetrag As Double, ByVal AB_Netto As Boolean, ByVal Netto As Double, ByVal RechnungNr As String, ByVal MwSt_Satz As Double, ByVal VonAufmassBlatt As String, ByVal BisAufmassBlatt As String, ByVal MwStArt As Byte, ByVal RechnungGedruckt As Boolean, ByVal Gegenkonto As String, ByVal Wechselkurs As Double, ByVal WechselkursPJWährung As Double, ByVal RechBetragBrutto_DW As Double, ByVal RechBetragNetto_DW As Double, ByVal MWSTBetrag_DW As Double) As Auftrag_RechnungenRow
            Dim rowAuftrag_RechnungenRow As Auftrag_RechnungenRow = CType(Me.NewRow,Auftrag_RechnungenRow)
            Dim columnValuesArray() As Object = New Object() {Rechnung_AuftragNr, RechDatum, Erläuterung, _RechBetrag_Brutto_, LfdNr, Hauswährung, Druckwährung, _RechBetrag_Netto_, MwSt, AusgabeBez, AbzugBetrag, AB_Netto, Netto, RechnungNr, MwSt_Satz, VonAufmassBlatt, BisAufmassBlatt, MwStArt, RechnungGedruckt, Gegenkonto, Wechselkurs, WechselkursPJWährung, RechBetragBrutto_DW, RechBetragNetto_DW, MWSTBetrag_DW}
            rowAuftrag_RechnungenRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAuftrag_RechnungenRow)
            Return rowAuftrag_RechnungenRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByRechnung_AuftragNrRechnungNr(ByVal Rechnung_AuftragNr As String, ByVal RechnungNr As String) As Auftrag_RechnungenRow
            Return CType(Me.Rows.Find(New Object() {Rechnung_AuftragNr, RechnungNr}),Auftrag_RechnungenRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Auftrag_RechnungenDataTable = CType(MyBase.Clone,Auftrag_RechnungenDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Auftrag_RechnungenDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnRechnung_AuftragNr = MyBase.Columns("Rechnung_AuftragNr")
            Me.columnRechDatum = MyBase.Columns("RechDatum")
            Me.columnErläuterung = MyBase.Columns("Erläuterung")
            Me._columnRechBetrag_Brutto_ = MyBase.Columns("RechBetrag(Brutto)")
            Me.columnLfdNr = MyBase.Columns("LfdNr")
            Me.columnHauswährung = MyBase.Columns("Hauswährung")
            Me.columnDruckwährung = MyBase.Columns("Druckwährung")
            Me._columnRechBetrag_Netto_ = MyBase.Columns("RechBetrag(Netto)")
            Me.columnMwSt = MyBase.Columns("MwSt")
            Me.columnAusgabeBez = MyBase.Columns("AusgabeBez")
            Me.columnAbzugBetrag = MyBase.Columns("AbzugBetrag")
            Me.columnAB_Netto = MyBase.Columns("AB_Netto")
            Me.columnNetto = MyBase.Columns("Netto")
            Me.columnRechnungNr = MyBase.Columns("RechnungNr")
            Me.columnMwSt_Satz = MyBase.Columns("MwSt_Satz")
            Me.columnVonAufmassBlatt = MyBase.Columns("VonAufmassBlatt")
            Me.columnBisAufmassBlatt = MyBase.Columns("BisAufmassBlatt")
            Me.columnMwStArt = MyBase.Columns("MwStArt")
            Me.columnRechnungGedruckt = MyBase.Columns("RechnungGedruckt")
            Me.columnGegenkonto = MyBase.Columns("Gegenkonto")
            Me.columnWechselkurs = MyBase.Columns("Wechselkurs")
            Me.columnWechselkursPJWährung = MyBase.Columns("WechselkursPJWährung")
            Me.columnRechBetragBrutto_DW = MyBase.Columns("RechBetragBrutto_DW")
            Me.columnRechBetragNetto_DW = MyBase.Columns("RechBetragNetto_DW")
            Me.columnMWSTBetrag_DW = MyBase.Columns("MWSTBetrag_DW")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnRechnung_AuftragNr = New Global.System.Data.DataColumn("Rechnung_AuftragNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRechnung_AuftragNr)
            Me.columnRechDatum = New Global.System.Data.DataColumn("RechDatum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRechDatum)
            Me.columnErläuterung = New Global.System.Data.DataColumn("Erläuterung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErläuterung)
            Me._columnRechBetrag_Brutto_ = New Global.System.Data.DataColumn("RechBetrag(Brutto)", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._columnRechBetrag_Brutto_.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnRechBetrag_Brutto_")
            Me._columnRechBetrag_Brutto_.ExtendedProperties.Add("Generator_UserColumnName", "RechBetrag(Brutto)")
            MyBase.Columns.Add(Me._columnRechBetrag_Brutto_)
            Me.columnLfdNr = New Global.System.Data.DataColumn("LfdNr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLfdNr)
            Me.columnHauswährung = New Global.System.Data.DataColumn("Hauswährung", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHauswährung)
            Me.columnDruckwährung = New Global.System.Data.DataColumn("Druckwährung", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDruckwährung)
            Me._columnRechBetrag_Netto_ = New Global.System.Data.DataColumn("RechBetrag(Netto)", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._columnRechBetrag_Netto_.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnRechBetrag_Netto_")
            Me._columnRechBetrag_Netto_.ExtendedProperties.Add("Generator_UserColumnName", "RechBetrag(Netto)")
            MyBase.Columns.Add(Me._columnRechBetrag_Netto_)
            Me.columnMwSt = New Global.System.Data.DataColumn("MwSt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMwSt)
            Me.columnAusgabeBez = New Global.System.Data.DataColumn("AusgabeBez", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAusgabeBez)
            Me.columnAbzugBetrag = New Global.System.Data.DataColumn("AbzugBetrag", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAbzugBetrag)
            Me.columnAB_Netto = New Global.System.Data.DataColumn("AB_Netto", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAB_Netto)
            Me.columnNetto = New Global.System.Data.DataColumn("Netto", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetto)
            Me.columnRechnungNr = New Global.System.Data.DataColumn("RechnungNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRechnungNr)
            Me.columnMwSt_Satz = New Global.System.Data.DataColumn("MwSt_Satz", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMwSt_Satz)
            Me.columnVonAufmassBlatt = New Global.System.Data.DataColumn("VonAufmassBlatt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVonAufmassBlatt)
            Me.columnBisAufmassBlatt = New Global.System.Data.DataColumn("BisAufmassBlatt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBisAufmassBlatt)
            Me.columnMwStArt = New Global.System.Data.DataColumn("MwStArt", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMwStArt)
            Me.columnRechnungGedruckt = New Global.System.Data.DataColumn("RechnungGedruckt", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRechnungGedruckt)
            Me.columnGegenkonto = New Global.System.Data.DataColumn("Gegenkonto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGegenkonto)
            Me.columnWechselkurs = New Global.System.Data.DataColumn("Wechselkurs", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWechselkurs)
            Me.columnWechselkursPJWährung = New Global.System.Data.DataColumn("WechselkursPJWährung", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWechselkursPJWährung)
            Me.columnRechBetragBrutto_DW = New Global.System.Data.DataColumn("RechBetragBrutto_DW", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRechBetragBrutto_DW)
            Me.columnRechBetragNetto_DW = New Global.System.Data.DataColumn("RechBetragNetto_DW", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRechBetragNetto_DW)
            Me.columnMWSTBetrag_DW = New Global.System.Data.DataColumn("MWSTBetrag_DW", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMWSTBetrag_DW)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnRechnung_AuftragNr, Me.columnRechnungNr}, true))
            Me.columnRechnung_AuftragNr.AllowDBNull = false
            Me.columnRechnung_AuftragNr.MaxLength = 10
            Me.columnErläuterung.DefaultValue = CType("",String)
            Me.columnErläuterung.MaxLength = 2147483647
            Me._columnRechBetrag_Brutto_.DefaultValue = CType(0,Double)
            Me.columnLfdNr.DefaultValue = CType(0,Integer)
            Me.columnHauswährung.DefaultValue = CType(1,Short)
            Me.columnDruckwährung.DefaultValue = CType(1,Short)
            Me._columnRechBetrag_Netto_.DefaultValue = CType(0,Double)
            Me.columnMwSt.DefaultValue = CType(0,Double)
            Me.columnAusgabeBez.DefaultValue = CType("",String)
            Me.columnAusgabeBez.MaxLength = 2147483647
            Me.columnAbzugBetrag.DefaultValue = CType(0,Double)
            Me.columnAB_Netto.DefaultValue = CType(false,Boolean)
            Me.columnNetto.DefaultValue = CType(0,Double)
            Me.columnRechnungNr.AllowDBNull = false
            Me.columnRechnungNr.MaxLength = 10
            Me.columnMwSt_Satz.DefaultValue = CType(0,Double)
            Me.columnVonAufmassBlatt.DefaultValue = CType("",String)
            Me.columnVonAufmassBlatt.MaxLength = 10
            Me.columnBisAufmassBlatt.DefaultValue = CType("",String)
            Me.columnBisAufmassBlatt.MaxLength = 10
            Me.columnMwStArt.DefaultValue = CType(0,Byte)
            Me.columnRechnungGedruckt.AllowDBNull = false
            Me.columnRechnungGedruckt.DefaultValue = CType(false,Boolean)
            Me.columnGegenkonto.DefaultValue = CType("",String)
            Me.columnGegenkonto.MaxLength = 10
            Me.columnWechselkurs.DefaultValue = CType(1,Double)
            Me.columnWechselkursPJWährung.DefaultValue = CType(1,Double)
            Me.columnRechBetragBrutto_DW.DefaultValue = CType(0,Double)
            Me.columnRechBetragNetto_DW.DefaultValue = CType(0,Double)
            Me.columnMWSTBetrag_DW.DefaultValue = CType(0,Double)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewAuftrag_RechnungenRow() As Auftrag_RechnungenRow
            Return CType(Me.NewRow,Auftrag_RechnungenRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Auftrag_RechnungenRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Auftrag_RechnungenRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Auftrag_RechnungenRowChanged(Me, New Auftrag_RechnungenRowChangeEvent(CType(e.Row,Auftrag_RechnungenRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Auftrag_RechnungenRowChanging(Me, New Auftrag_RechnungenRowChangeEvent(CType(e.Row,Auftrag_RechnungenRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Auftrag_RechnungenRowDeleted(Me, New Auftrag_RechnungenRowChangeEvent(CType(e.Row,Auftrag_RechnungenRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Auftrag_RechnungenRowDeleting(Me, New Auftrag_RechnungenRowChangeEvent(CType(e.Row,Auftrag_RechnungenRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveAuftrag_RechnungenRow(ByVal row As Auftrag_RechnungenRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As tblAuftrag_Rechnungen = New tblAuftrag_Rechnungen()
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
            attribute2.FixedValue = "Auftrag_RechnungenDataTable"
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
    Public Class Auftrag_RechnungenRow
        Inherits Global.System.Data.DataRow
        
        Private tableAuftrag_Rechnungen As Auftrag_RechnungenDataTable
        
        Private blnDebiGeladen As Boolean
        Private ZahlDatum As DateTime
        Private RechnungsBetragNetto As Double
        Private RechnungsBetragBrutto As Double
        Private RechnungsZahlBetragNetto As Double
        Private RechnungsZahlBetragBrutto As Double
        Private RechnungsRestBetragNetto As Double
        Private RechnungsRestBetragBrutto As Double
        Private RechnungsBetragSkontoNetto As Double
        Private RechnungsBetragSkontoBrutto As Double
        Private RechnungsMinderungNetto As Double
        Private RechnungsMinderungBrutto As Double
        Private Sicherheitseinbehalt As Double
        Private SicherheitsEinbehaltProzent As Double
        Private SkontoGebuchtNetto As Double
        Private SkontoGebuchtBrutto As Double
        Private SkontoSatzGebucht As Double
        Private RechnungsKundenNr As Integer
        Private RechnungsKonto As String = ""
        Private blnDebiGebucht As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAuftrag_Rechnungen = CType(Me.Table,Auftrag_RechnungenDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Rechnung_AuftragNr() As String
            Get
                Return CType(Me(Me.tableAuftrag_Rechnungen.Rechnung_AuftragNrColumn),String)
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.Rechnung_AuftragNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RechDatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Rechnungen.RechDatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte RechDatum in Tabelle Auftrag_Rechnungen ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.RechDatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Erläuterung() As String
            Get
                If Me.IsErläuterungNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen.ErläuterungColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.ErläuterungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _RechBetrag_Brutto_() As Double
            Get
                If Me.Is_RechBetrag_Brutto_Null = true Then
                    Return 0.000000000000000
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen._RechBetrag_Brutto_Column),Double)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen._RechBetrag_Brutto_Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LfdNr() As Integer
            Get
                If Me.IsLfdNrNull = true Then
                    Return 0
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen.LfdNrColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.LfdNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hauswährung() As Short
            Get
                If Me.IsHauswährungNull = true Then
                    Return 0
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen.HauswährungColumn),Short)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.HauswährungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Druckwährung() As Short
            Get
                If Me.IsDruckwährungNull = true Then
                    Return 0
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen.DruckwährungColumn),Short)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.DruckwährungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _RechBetrag_Netto_() As Double
            Get
                If Me.Is_RechBetrag_Netto_Null = true Then
                    Return 0.000000000000000
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen._RechBetrag_Netto_Column),Double)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen._RechBetrag_Netto_Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MwSt() As Double
            Get
                If Me.IsMwStNull = true Then
                    Return 0.000000000000000
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen.MwStColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.MwStColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AusgabeBez() As String
            Get
                If Me.IsAusgabeBezNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen.AusgabeBezColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.AusgabeBezColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AbzugBetrag() As Double
            Get
                If Me.IsAbzugBetragNull = true Then
                    Return 0.000000000000000
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen.AbzugBetragColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.AbzugBetragColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AB_Netto() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Rechnungen.AB_NettoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte AB_Netto in Tabelle Auftrag_Rechnungen ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.AB_NettoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Netto() As Double
            Get
                If Me.IsNettoNull = true Then
                    Return 0.000000000000000
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen.NettoColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.NettoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RechnungNr() As String
            Get
                Return CType(Me(Me.tableAuftrag_Rechnungen.RechnungNrColumn),String)
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.RechnungNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MwSt_Satz() As Double
            Get
                If Me.IsMwSt_SatzNull = true Then
                    Return 0.000000000000000
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen.MwSt_SatzColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.MwSt_SatzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VonAufmassBlatt() As String
            Get
                If Me.IsVonAufmassBlattNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen.VonAufmassBlattColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.VonAufmassBlattColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BisAufmassBlatt() As String
            Get
                If Me.IsBisAufmassBlattNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen.BisAufmassBlattColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.BisAufmassBlattColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MwStArt() As Byte
            Get
                If Me.IsMwStArtNull = true Then
                    Return 0
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen.MwStArtColumn),Byte)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.MwStArtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RechnungGedruckt() As Boolean
            Get
                Return CType(Me(Me.tableAuftrag_Rechnungen.RechnungGedrucktColumn),Boolean)
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.RechnungGedrucktColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Gegenkonto() As String
            Get
                If Me.IsGegenkontoNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen.GegenkontoColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.GegenkontoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Wechselkurs() As Double
            Get
                If Me.IsWechselkursNull = true Then
                    Return 1.00000000000000
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen.WechselkursColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.WechselkursColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WechselkursPJWährung() As Double
            Get
                If Me.IsWechselkursPJWährungNull = true Then
                    Return 1.00000000000000
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen.WechselkursPJWährungColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.WechselkursPJWährungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RechBetragBrutto_DW() As Double
            Get
                If Me.IsRechBetragBrutto_DWNull = true Then
                    Return 0.000000000000000
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen.RechBetragBrutto_DWColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.RechBetragBrutto_DWColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RechBetragNetto_DW() As Double
            Get
                If Me.IsRechBetragNetto_DWNull = true Then
                    Return 0.000000000000000
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen.RechBetragNetto_DWColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.RechBetragNetto_DWColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MWSTBetrag_DW() As Double
            Get
                If Me.IsMWSTBetrag_DWNull = true Then
                    Return 0.000000000000000
                Else
                    Return CType(Me(Me.tableAuftrag_Rechnungen.MWSTBetrag_DWColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Rechnungen.MWSTBetrag_DWColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRechDatumNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.RechDatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRechDatumNull()
            Me(Me.tableAuftrag_Rechnungen.RechDatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsErläuterungNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.ErläuterungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetErläuterungNull()
            Me(Me.tableAuftrag_Rechnungen.ErläuterungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is_RechBetrag_Brutto_Null() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen._RechBetrag_Brutto_Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set_RechBetrag_Brutto_Null()
            Me(Me.tableAuftrag_Rechnungen._RechBetrag_Brutto_Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLfdNrNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.LfdNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLfdNrNull()
            Me(Me.tableAuftrag_Rechnungen.LfdNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHauswährungNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.HauswährungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHauswährungNull()
            Me(Me.tableAuftrag_Rechnungen.HauswährungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDruckwährungNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.DruckwährungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDruckwährungNull()
            Me(Me.tableAuftrag_Rechnungen.DruckwährungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is_RechBetrag_Netto_Null() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen._RechBetrag_Netto_Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set_RechBetrag_Netto_Null()
            Me(Me.tableAuftrag_Rechnungen._RechBetrag_Netto_Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMwStNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.MwStColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMwStNull()
            Me(Me.tableAuftrag_Rechnungen.MwStColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAusgabeBezNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.AusgabeBezColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAusgabeBezNull()
            Me(Me.tableAuftrag_Rechnungen.AusgabeBezColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAbzugBetragNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.AbzugBetragColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAbzugBetragNull()
            Me(Me.tableAuftrag_Rechnungen.AbzugBetragColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAB_NettoNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.AB_NettoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAB_NettoNull()
            Me(Me.tableAuftrag_Rechnungen.AB_NettoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNettoNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.NettoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNettoNull()
            Me(Me.tableAuftrag_Rechnungen.NettoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMwSt_SatzNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.MwSt_SatzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMwSt_SatzNull()
            Me(Me.tableAuftrag_Rechnungen.MwSt_SatzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVonAufmassBlattNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.VonAufmassBlattColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVonAufmassBlattNull()
            Me(Me.tableAuftrag_Rechnungen.VonAufmassBlattColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBisAufmassBlattNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.BisAufmassBlattColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBisAufmassBlattNull()
            Me(Me.tableAuftrag_Rechnungen.BisAufmassBlattColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMwStArtNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.MwStArtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMwStArtNull()
            Me(Me.tableAuftrag_Rechnungen.MwStArtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGegenkontoNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.GegenkontoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGegenkontoNull()
            Me(Me.tableAuftrag_Rechnungen.GegenkontoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsWechselkursNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.WechselkursColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetWechselkursNull()
            Me(Me.tableAuftrag_Rechnungen.WechselkursColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsWechselkursPJWährungNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.WechselkursPJWährungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetWechselkursPJWährungNull()
            Me(Me.tableAuftrag_Rechnungen.WechselkursPJWährungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRechBetragBrutto_DWNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.RechBetragBrutto_DWColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRechBetragBrutto_DWNull()
            Me(Me.tableAuftrag_Rechnungen.RechBetragBrutto_DWColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRechBetragNetto_DWNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.RechBetragNetto_DWColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRechBetragNetto_DWNull()
            Me(Me.tableAuftrag_Rechnungen.RechBetragNetto_DWColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMWSTBetrag_DWNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Rechnungen.MWSTBetrag_DWColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMWSTBetrag_DWNull()
            Me(Me.tableAuftrag_Rechnungen.MWSTBetrag_DWColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Sub DebiWerteLaden()
            Dim DebiAllg As New Debitoren.Allgemein.DebiAllgemeinConnect
            Me.blnDebiGebucht = DebiAllg.DebiVerw_GetDebitorWerteNeu(Me.RechnungNr.ToString, ZahlDatum, RechnungsZahlBetragNetto, RechnungsZahlBetragBrutto, RechnungsRestBetragNetto, RechnungsRestBetragBrutto, RechnungsBetragSkontoNetto, RechnungsBetragSkontoBrutto, RechnungsMinderungNetto, RechnungsMinderungBrutto, Sicherheitseinbehalt, SicherheitsEinbehaltProzent, SkontoGebuchtNetto, SkontoGebuchtBrutto, SkontoSatzGebucht, RechnungsKundenNr, RechnungsKonto, RechnungsBetragBrutto, RechnungsBetragNetto, #12/31/2999#)
            Me.blnDebiGeladen = True
        End Sub
        Public ReadOnly Property DebiGebucht() As Boolean
            Get
                If Not Me.blnDebiGeladen Then DebiWerteLaden()
                Return Me.blnDebiGebucht
            End Get
        End Property
        Public ReadOnly Property DebiBetragNetto() As Double
            Get
                If Not Me.blnDebiGeladen Then DebiWerteLaden()
                Return Me.RechnungsBetragNetto
            End Get
        End Property
        Public ReadOnly Property DebiBetragBrutto() As Double
            Get
                If Not Me.blnDebiGeladen Then DebiWerteLaden()
                Return Me.RechnungsBetragBrutto
            End Get
        End Property
        Public ReadOnly Property DebiZahlbetragNetto() As Double
            Get
                If Not Me.blnDebiGeladen Then DebiWerteLaden()
                Return Me.RechnungsZahlBetragNetto
            End Get
        End Property
        Public ReadOnly Property DebiZahlbetragBrutto() As Double
            Get
                If Not Me.blnDebiGeladen Then DebiWerteLaden()
                Return Me.RechnungsZahlBetragBrutto
            End Get
        End Property
        Public ReadOnly Property DebiRestbetragNetto() As Double
            Get
                If Not Me.blnDebiGeladen Then DebiWerteLaden()
                Return Me.RechnungsRestBetragNetto
            End Get
        End Property
        Public ReadOnly Property DebiRestbetragBrutto() As Double
            Get
                If Not Me.blnDebiGeladen Then DebiWerteLaden()
                Return Me.RechnungsRestBetragBrutto
            End Get
        End Property
        Public ReadOnly Property DebiSkontoBetragNetto() As Double
            Get
                If Not Me.blnDebiGeladen Then DebiWerteLaden()
                Return Me.RechnungsBetragSkontoNetto
            End Get
        End Property
        Public ReadOnly Property DebiSkontoBetragBrutto() As Double
            Get
                If Not Me.blnDebiGeladen Then DebiWerteLaden()
                Return Me.RechnungsBetragSkontoBrutto
            End Get
        End Property
        Public ReadOnly Property DebiSkontoGebuchtBetragNetto() As Double
            Get
                If Not Me.blnDebiGeladen Then DebiWerteLaden()
                Return Me.SkontoGebuchtNetto
            End Get
        End Property
        Public ReadOnly Property DebiSkontoGebuchtBetragBrutto() As Double
            Get
                If Not Me.blnDebiGeladen Then DebiWerteLaden()
                Return Me.SkontoGebuchtBrutto
            End Get
        End Property
        Public ReadOnly Property DebiMinderungBetragNetto() As Double
            Get
                If Not Me.blnDebiGeladen Then DebiWerteLaden()
                Return Me.RechnungsMinderungNetto
            End Get
        End Property
        Public ReadOnly Property DebiMinderungBetragBrutto() As Double
            Get
                If Not Me.blnDebiGeladen Then DebiWerteLaden()
                Return Me.RechnungsMinderungBrutto
            End Get
        End Property
        Public ReadOnly Property DebiSicherheitseinbehalt() As Double
            Get
                If Not Me.blnDebiGeladen Then DebiWerteLaden()
                Return Me.Sicherheitseinbehalt
            End Get
        End Property
        Public ReadOnly Property DebiSicherheitseinbehaltProzent() As Double
            Get
                If Not Me.blnDebiGeladen Then DebiWerteLaden()
                Return Me.SicherheitsEinbehaltProzent
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Auftrag_RechnungenRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Auftrag_RechnungenRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Auftrag_RechnungenRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Auftrag_RechnungenRow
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
