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
 Global.System.Xml.Serialization.XmlRootAttribute("tblAuftrag_Pos_RALDERELPos_UPos_2"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class tblAuftrag_Pos_RALDERELPos_UPos_2
    Inherits Global.System.Data.DataSet
    
    Private tableAuftrag_Pos_RALDERELPos_UPos_2 As Auftrag_Pos_RALDERELPos_UPos_2DataTable
    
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
            If (Not (ds.Tables("Auftrag_Pos_RALDERELPos_UPos_2")) Is Nothing) Then
                MyBase.Tables.Add(New Auftrag_Pos_RALDERELPos_UPos_2DataTable(ds.Tables("Auftrag_Pos_RALDERELPos_UPos_2")))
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
    Public ReadOnly Property Auftrag_Pos_RALDERELPos_UPos_2() As Auftrag_Pos_RALDERELPos_UPos_2DataTable
        Get
            Return Me.tableAuftrag_Pos_RALDERELPos_UPos_2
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
        Dim cln As tblAuftrag_Pos_RALDERELPos_UPos_2 = CType(MyBase.Clone,tblAuftrag_Pos_RALDERELPos_UPos_2)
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
            If (Not (ds.Tables("Auftrag_Pos_RALDERELPos_UPos_2")) Is Nothing) Then
                MyBase.Tables.Add(New Auftrag_Pos_RALDERELPos_UPos_2DataTable(ds.Tables("Auftrag_Pos_RALDERELPos_UPos_2")))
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
        Me.tableAuftrag_Pos_RALDERELPos_UPos_2 = CType(MyBase.Tables("Auftrag_Pos_RALDERELPos_UPos_2"),Auftrag_Pos_RALDERELPos_UPos_2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableAuftrag_Pos_RALDERELPos_UPos_2) Is Nothing) Then
                Me.tableAuftrag_Pos_RALDERELPos_UPos_2.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "tblAuftrag_Pos_RALDERELPos_UPos_2"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/tblAuftrag_Pos_RALDERELPos_UPos_2.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableAuftrag_Pos_RALDERELPos_UPos_2 = New Auftrag_Pos_RALDERELPos_UPos_2DataTable()
        MyBase.Tables.Add(Me.tableAuftrag_Pos_RALDERELPos_UPos_2)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeAuftrag_Pos_RALDERELPos_UPos_2() As Boolean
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
        Dim ds As tblAuftrag_Pos_RALDERELPos_UPos_2 = New tblAuftrag_Pos_RALDERELPos_UPos_2()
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
    Public Delegate Sub Auftrag_Pos_RALDERELPos_UPos_2RowChangeEventHandler(ByVal sender As Object, ByVal e As Auftrag_Pos_RALDERELPos_UPos_2RowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Auftrag_Pos_RALDERELPos_UPos_2DataTable
        Inherits Global.System.Data.TypedTableBase(Of Auftrag_Pos_RALDERELPos_UPos_2Row)
        
        Private columnAuftragNr As Global.System.Data.DataColumn
        
        Private columnSonstKey As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnLfdZaehler As Global.System.Data.DataColumn
        
        Private columnUPosLfdNummer As Global.System.Data.DataColumn
        
        Private columnLfdNummer As Global.System.Data.DataColumn
        
        Private columnKapitelTeilID As Global.System.Data.DataColumn
        
        Private columnBaugruppeTeilID As Global.System.Data.DataColumn
        
        Private columnBauelementTeilID As Global.System.Data.DataColumn
        
        Private columnLeistungID As Global.System.Data.DataColumn
        
        Private columnAusführung As Global.System.Data.DataColumn
        
        Private columnZyklus As Global.System.Data.DataColumn
        
        Private columnLohnminutenAbsolut As Global.System.Data.DataColumn
        
        Private columnLohnminuten As Global.System.Data.DataColumn
        
        Private columnFaktorGrundLohnminuten As Global.System.Data.DataColumn
        
        Private columnGrundlohnminuten As Global.System.Data.DataColumn
        
        Private columnErgebnisLohnminuten As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Auftrag_Pos_RALDERELPos_UPos_2"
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
        Public ReadOnly Property AuftragNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAuftragNr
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
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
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
        Public ReadOnly Property UPosLfdNummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPosLfdNummer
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
        Public ReadOnly Property KapitelTeilIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKapitelTeilID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BaugruppeTeilIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaugruppeTeilID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BauelementTeilIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBauelementTeilID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LeistungIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeistungID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AusführungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAusführung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ZyklusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZyklus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LohnminutenAbsolutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLohnminutenAbsolut
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LohnminutenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLohnminuten
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FaktorGrundLohnminutenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFaktorGrundLohnminuten
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GrundlohnminutenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrundlohnminuten
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ErgebnisLohnminutenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErgebnisLohnminuten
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Auftrag_Pos_RALDERELPos_UPos_2Row
            Get
                Return CType(Me.Rows(index),Auftrag_Pos_RALDERELPos_UPos_2Row)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Auftrag_Pos_RALDERELPos_UPos_2RowChanging As Auftrag_Pos_RALDERELPos_UPos_2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Auftrag_Pos_RALDERELPos_UPos_2RowChanged As Auftrag_Pos_RALDERELPos_UPos_2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Auftrag_Pos_RALDERELPos_UPos_2RowDeleting As Auftrag_Pos_RALDERELPos_UPos_2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Auftrag_Pos_RALDERELPos_UPos_2RowDeleted As Auftrag_Pos_RALDERELPos_UPos_2RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddAuftrag_Pos_RALDERELPos_UPos_2Row(ByVal row As Auftrag_Pos_RALDERELPos_UPos_2Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddAuftrag_Pos_RALDERELPos_UPos_2Row( _
                    ByVal AuftragNr As String,  _
                    ByVal SonstKey As String,  _
                    ByVal Status As Short,  _
                    ByVal LfdZaehler As Integer,  _
                    ByVal UPosLfdNummer As Short,  _
                    ByVal LfdNummer As Short,  _
                    ByVal KapitelTeilID As Integer,  _
                    ByVal BaugruppeTeilID As Integer,  _
                    ByVal BauelementTeilID As Integer,  _
                    ByVal LeistungID As Integer,  _
                    ByVal Ausführung As String,  _
                    ByVal Zyklus As Integer,  _
                    ByVal LohnminutenAbsolut As Boolean,  _
                    ByVal Lohnminuten As Double,  _
                    ByVal FaktorGrundLohnminuten As Double,  _
                    ByVal Grundlohnminuten As Double,  _
                    ByVal ErgebnisLohnminuten As Double) As Auftrag_Pos_RALDERELPos_UPos_2Row
            Dim rowAuftrag_Pos_RALDERELPos_UPos_2Row As Auftrag_Pos_RALDERELPos_UPos_2Row = CType(Me.NewRow,Auftrag_Pos_RALDERELPos_UPos_2Row)
            Dim columnValuesArray() As Object = New Object() {AuftragNr, SonstKey, Status, LfdZaehler, UPosLfdNummer, LfdNummer, KapitelTeilID, BaugruppeTeilID, BauelementTeilID, LeistungID, Ausführung, Zyklus, LohnminutenAbsolut, Lohnminuten, FaktorGrundLohnminuten, Grundlohnminuten, ErgebnisLohnminuten}
            rowAuftrag_Pos_RALDERELPos_UPos_2Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowAuftrag_Pos_RALDERELPos_UPos_2Row)
            Return rowAuftrag_Pos_RALDERELPos_UPos_2Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByAuftragNrSonstKeyStatusLfdZaehlerUPosLfdNummerLfdNummer(ByVal AuftragNr As String, ByVal SonstKey As String, ByVal Status As Short, ByVal LfdZaehler As Integer, ByVal UPosLfdNummer As Short, ByVal LfdNummer As Short) As Auftrag_Pos_RALDERELPos_UPos_2Row
            Return CType(Me.Rows.Find(New Object() {AuftragNr, SonstKey, Status, LfdZaehler, UPosLfdNummer, LfdNummer}),Auftrag_Pos_RALDERELPos_UPos_2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Auftrag_Pos_RALDERELPos_UPos_2DataTable = CType(MyBase.Clone,Auftrag_Pos_RALDERELPos_UPos_2DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Auftrag_Pos_RALDERELPos_UPos_2DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnAuftragNr = MyBase.Columns("AuftragNr")
            Me.columnSonstKey = MyBase.Columns("SonstKey")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnLfdZaehler = MyBase.Columns("LfdZaehler")
            Me.columnUPosLfdNummer = MyBase.Columns("UPosLfdNummer")
            Me.columnLfdNummer = MyBase.Columns("LfdNummer")
            Me.columnKapitelTeilID = MyBase.Columns("KapitelTeilID")
            Me.columnBaugruppeTeilID = MyBase.Columns("BaugruppeTeilID")
            Me.columnBauelementTeilID = MyBase.Columns("BauelementTeilID")
            Me.columnLeistungID = MyBase.Columns("LeistungID")
            Me.columnAusführung = MyBase.Columns("Ausführung")
            Me.columnZyklus = MyBase.Columns("Zyklus")
            Me.columnLohnminutenAbsolut = MyBase.Columns("LohnminutenAbsolut")
            Me.columnLohnminuten = MyBase.Columns("Lohnminuten")
            Me.columnFaktorGrundLohnminuten = MyBase.Columns("FaktorGrundLohnminuten")
            Me.columnGrundlohnminuten = MyBase.Columns("Grundlohnminuten")
            Me.columnErgebnisLohnminuten = MyBase.Columns("ErgebnisLohnminuten")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnAuftragNr = New Global.System.Data.DataColumn("AuftragNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAuftragNr)
            Me.columnSonstKey = New Global.System.Data.DataColumn("SonstKey", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSonstKey)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnLfdZaehler = New Global.System.Data.DataColumn("LfdZaehler", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLfdZaehler)
            Me.columnUPosLfdNummer = New Global.System.Data.DataColumn("UPosLfdNummer", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPosLfdNummer)
            Me.columnLfdNummer = New Global.System.Data.DataColumn("LfdNummer", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLfdNummer)
            Me.columnKapitelTeilID = New Global.System.Data.DataColumn("KapitelTeilID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKapitelTeilID)
            Me.columnBaugruppeTeilID = New Global.System.Data.DataColumn("BaugruppeTeilID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaugruppeTeilID)
            Me.columnBauelementTeilID = New Global.System.Data.DataColumn("BauelementTeilID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBauelementTeilID)
            Me.columnLeistungID = New Global.System.Data.DataColumn("LeistungID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeistungID)
            Me.columnAusführung = New Global.System.Data.DataColumn("Ausführung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAusführung)
            Me.columnZyklus = New Global.System.Data.DataColumn("Zyklus", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZyklus)
            Me.columnLohnminutenAbsolut = New Global.System.Data.DataColumn("LohnminutenAbsolut", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLohnminutenAbsolut)
            Me.columnLohnminuten = New Global.System.Data.DataColumn("Lohnminuten", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLohnminuten)
            Me.columnFaktorGrundLohnminuten = New Global.System.Data.DataColumn("FaktorGrundLohnminuten", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFaktorGrundLohnminuten)
            Me.columnGrundlohnminuten = New Global.System.Data.DataColumn("Grundlohnminuten", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrundlohnminuten)
            Me.columnErgebnisLohnminuten = New Global.System.Data.DataColumn("ErgebnisLohnminuten", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErgebnisLohnminuten)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnAuftragNr, Me.columnSonstKey, Me.columnStatus, Me.columnLfdZaehler, Me.columnUPosLfdNummer, Me.columnLfdNummer}, true))
            Me.columnAuftragNr.AllowDBNull = false
            Me.columnAuftragNr.MaxLength = 10
            Me.columnSonstKey.AllowDBNull = false
            Me.columnSonstKey.MaxLength = 10
            Me.columnStatus.AllowDBNull = false
            Me.columnLfdZaehler.AllowDBNull = false
            Me.columnUPosLfdNummer.AllowDBNull = false
            Me.columnLfdNummer.AllowDBNull = false
            Me.columnKapitelTeilID.AllowDBNull = false
            Me.columnKapitelTeilID.DefaultValue = CType(0,Integer)
            Me.columnBaugruppeTeilID.AllowDBNull = false
            Me.columnBaugruppeTeilID.DefaultValue = CType(0,Integer)
            Me.columnBauelementTeilID.AllowDBNull = false
            Me.columnBauelementTeilID.DefaultValue = CType(0,Integer)
            Me.columnLeistungID.AllowDBNull = false
            Me.columnLeistungID.DefaultValue = CType(0,Integer)
            Me.columnAusführung.MaxLength = 50
            Me.columnLohnminutenAbsolut.AllowDBNull = false
            Me.columnLohnminuten.DefaultValue = CType(0,Double)
            Me.columnFaktorGrundLohnminuten.AllowDBNull = false
            Me.columnFaktorGrundLohnminuten.DefaultValue = CType(0,Double)
            Me.columnGrundlohnminuten.AllowDBNull = false
            Me.columnGrundlohnminuten.DefaultValue = CType(0,Double)
            Me.columnErgebnisLohnminuten.AllowDBNull = false
            Me.columnErgebnisLohnminuten.DefaultValue = CType(0,Double)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewAuftrag_Pos_RALDERELPos_UPos_2Row() As Auftrag_Pos_RALDERELPos_UPos_2Row
            Return CType(Me.NewRow,Auftrag_Pos_RALDERELPos_UPos_2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Auftrag_Pos_RALDERELPos_UPos_2Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Auftrag_Pos_RALDERELPos_UPos_2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Auftrag_Pos_RALDERELPos_UPos_2RowChangedEvent) Is Nothing) Then
                RaiseEvent Auftrag_Pos_RALDERELPos_UPos_2RowChanged(Me, New Auftrag_Pos_RALDERELPos_UPos_2RowChangeEvent(CType(e.Row,Auftrag_Pos_RALDERELPos_UPos_2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Auftrag_Pos_RALDERELPos_UPos_2RowChangingEvent) Is Nothing) Then
                RaiseEvent Auftrag_Pos_RALDERELPos_UPos_2RowChanging(Me, New Auftrag_Pos_RALDERELPos_UPos_2RowChangeEvent(CType(e.Row,Auftrag_Pos_RALDERELPos_UPos_2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Auftrag_Pos_RALDERELPos_UPos_2RowDeletedEvent) Is Nothing) Then
                RaiseEvent Auftrag_Pos_RALDERELPos_UPos_2RowDeleted(Me, New Auftrag_Pos_RALDERELPos_UPos_2RowChangeEvent(CType(e.Row,Auftrag_Pos_RALDERELPos_UPos_2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Auftrag_Pos_RALDERELPos_UPos_2RowDeletingEvent) Is Nothing) Then
                RaiseEvent Auftrag_Pos_RALDERELPos_UPos_2RowDeleting(Me, New Auftrag_Pos_RALDERELPos_UPos_2RowChangeEvent(CType(e.Row,Auftrag_Pos_RALDERELPos_UPos_2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveAuftrag_Pos_RALDERELPos_UPos_2Row(ByVal row As Auftrag_Pos_RALDERELPos_UPos_2Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As tblAuftrag_Pos_RALDERELPos_UPos_2 = New tblAuftrag_Pos_RALDERELPos_UPos_2()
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
            attribute2.FixedValue = "Auftrag_Pos_RALDERELPos_UPos_2DataTable"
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
    Public Class Auftrag_Pos_RALDERELPos_UPos_2Row
        Inherits Global.System.Data.DataRow
        
        Private tableAuftrag_Pos_RALDERELPos_UPos_2 As Auftrag_Pos_RALDERELPos_UPos_2DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAuftrag_Pos_RALDERELPos_UPos_2 = CType(Me.Table,Auftrag_Pos_RALDERELPos_UPos_2DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AuftragNr() As String
            Get
                Return CType(Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.AuftragNrColumn),String)
            End Get
            Set
                Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.AuftragNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SonstKey() As String
            Get
                Return CType(Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.SonstKeyColumn),String)
            End Get
            Set
                Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.SonstKeyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Status() As Short
            Get
                Return CType(Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.StatusColumn),Short)
            End Get
            Set
                Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LfdZaehler() As Integer
            Get
                Return CType(Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.LfdZaehlerColumn),Integer)
            End Get
            Set
                Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.LfdZaehlerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UPosLfdNummer() As Short
            Get
                Return CType(Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.UPosLfdNummerColumn),Short)
            End Get
            Set
                Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.UPosLfdNummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LfdNummer() As Short
            Get
                Return CType(Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.LfdNummerColumn),Short)
            End Get
            Set
                Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.LfdNummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KapitelTeilID() As Integer
            Get
                Return CType(Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.KapitelTeilIDColumn),Integer)
            End Get
            Set
                Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.KapitelTeilIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BaugruppeTeilID() As Integer
            Get
                Return CType(Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.BaugruppeTeilIDColumn),Integer)
            End Get
            Set
                Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.BaugruppeTeilIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BauelementTeilID() As Integer
            Get
                Return CType(Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.BauelementTeilIDColumn),Integer)
            End Get
            Set
                Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.BauelementTeilIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LeistungID() As Integer
            Get
                Return CType(Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.LeistungIDColumn),Integer)
            End Get
            Set
                Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.LeistungIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ausführung() As String
            Get
                If Me.IsAusführungNull = true Then
                    Return ""
                Else
                    Return CType(Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.AusführungColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.AusführungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Zyklus() As Integer
            Get
                If Me.IsZyklusNull = true Then
                    Return 0
                Else
                    Return CType(Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.ZyklusColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.ZyklusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LohnminutenAbsolut() As Boolean
            Get
                Return CType(Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.LohnminutenAbsolutColumn),Boolean)
            End Get
            Set
                Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.LohnminutenAbsolutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lohnminuten() As Double
            Get
                If Me.IsLohnminutenNull = true Then
                    Return 0
                Else
                    Return CType(Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.LohnminutenColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.LohnminutenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FaktorGrundLohnminuten() As Double
            Get
                Return CType(Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.FaktorGrundLohnminutenColumn),Double)
            End Get
            Set
                Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.FaktorGrundLohnminutenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Grundlohnminuten() As Double
            Get
                Return CType(Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.GrundlohnminutenColumn),Double)
            End Get
            Set
                Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.GrundlohnminutenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ErgebnisLohnminuten() As Double
            Get
                Return CType(Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.ErgebnisLohnminutenColumn),Double)
            End Get
            Set
                Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.ErgebnisLohnminutenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAusführungNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.AusführungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAusführungNull()
            Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.AusführungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsZyklusNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.ZyklusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetZyklusNull()
            Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.ZyklusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLohnminutenNull() As Boolean
            Return Me.IsNull(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.LohnminutenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLohnminutenNull()
            Me(Me.tableAuftrag_Pos_RALDERELPos_UPos_2.LohnminutenColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Auftrag_Pos_RALDERELPos_UPos_2RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Auftrag_Pos_RALDERELPos_UPos_2Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Auftrag_Pos_RALDERELPos_UPos_2Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Auftrag_Pos_RALDERELPos_UPos_2Row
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
