Option Compare Text
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("tblArtikel_KundenReservierung"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")> _
Partial Public Class tblArtikel_KundenReservierung
    Inherits Global.System.Data.DataSet
    
    Private tableArtikel_KundenReservierung As Artikel_KundenReservierungDataTable
    
    Private tableArtikel_KundenReservierung_Details As Artikel_KundenReservierung_DetailsDataTable
    
    Private relationFK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details As Global.System.Data.DataRelation
    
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
            If (Not (ds.Tables("Artikel_KundenReservierung")) Is Nothing) Then
                MyBase.Tables.Add(New Artikel_KundenReservierungDataTable(ds.Tables("Artikel_KundenReservierung")))
            End If
            If (Not (ds.Tables("Artikel_KundenReservierung_Details")) Is Nothing) Then
                MyBase.Tables.Add(New Artikel_KundenReservierung_DetailsDataTable(ds.Tables("Artikel_KundenReservierung_Details")))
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
    Public ReadOnly Property Artikel_KundenReservierung() As Artikel_KundenReservierungDataTable
        Get
            Return Me.tableArtikel_KundenReservierung
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Artikel_KundenReservierung_Details() As Artikel_KundenReservierung_DetailsDataTable
        Get
            Return Me.tableArtikel_KundenReservierung_Details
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
        Dim cln As tblArtikel_KundenReservierung = CType(MyBase.Clone,tblArtikel_KundenReservierung)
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
            If (Not (ds.Tables("Artikel_KundenReservierung")) Is Nothing) Then
                MyBase.Tables.Add(New Artikel_KundenReservierungDataTable(ds.Tables("Artikel_KundenReservierung")))
            End If
            If (Not (ds.Tables("Artikel_KundenReservierung_Details")) Is Nothing) Then
                MyBase.Tables.Add(New Artikel_KundenReservierung_DetailsDataTable(ds.Tables("Artikel_KundenReservierung_Details")))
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
        Me.tableArtikel_KundenReservierung = CType(MyBase.Tables("Artikel_KundenReservierung"),Artikel_KundenReservierungDataTable)
        If (initTable = true) Then
            If (Not (Me.tableArtikel_KundenReservierung) Is Nothing) Then
                Me.tableArtikel_KundenReservierung.InitVars
            End If
        End If
        Me.tableArtikel_KundenReservierung_Details = CType(MyBase.Tables("Artikel_KundenReservierung_Details"),Artikel_KundenReservierung_DetailsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableArtikel_KundenReservierung_Details) Is Nothing) Then
                Me.tableArtikel_KundenReservierung_Details.InitVars
            End If
        End If
        Me.relationFK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details = Me.Relations("FK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "tblArtikel_KundenReservierung"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/tblArtikel_KundenReservierung.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableArtikel_KundenReservierung = New Artikel_KundenReservierungDataTable()
        MyBase.Tables.Add(Me.tableArtikel_KundenReservierung)
        Me.tableArtikel_KundenReservierung_Details = New Artikel_KundenReservierung_DetailsDataTable()
        MyBase.Tables.Add(Me.tableArtikel_KundenReservierung_Details)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details", New Global.System.Data.DataColumn() {Me.tableArtikel_KundenReservierung.VorgangNrColumn}, New Global.System.Data.DataColumn() {Me.tableArtikel_KundenReservierung_Details.VorgangNrColumn})
        Me.tableArtikel_KundenReservierung_Details.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationFK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details = New Global.System.Data.DataRelation("FK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details", New Global.System.Data.DataColumn() {Me.tableArtikel_KundenReservierung.VorgangNrColumn}, New Global.System.Data.DataColumn() {Me.tableArtikel_KundenReservierung_Details.VorgangNrColumn}, false)
        Me.Relations.Add(Me.relationFK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeArtikel_KundenReservierung() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeArtikel_KundenReservierung_Details() As Boolean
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
        Dim ds As tblArtikel_KundenReservierung = New tblArtikel_KundenReservierung()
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub Artikel_KundenReservierungRowChangeEventHandler(ByVal sender As Object, ByVal e As Artikel_KundenReservierungRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub Artikel_KundenReservierung_DetailsRowChangeEventHandler(ByVal sender As Object, ByVal e As Artikel_KundenReservierung_DetailsRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Artikel_KundenReservierungDataTable
        Inherits Global.System.Data.TypedTableBase(Of Artikel_KundenReservierungRow)
        
        Private columnVorgangNr As Global.System.Data.DataColumn
        
        Private columnKundenNr As Global.System.Data.DataColumn
        
        Private columnDatumOrder As Global.System.Data.DataColumn
        
        Private columnSkonto As Global.System.Data.DataColumn
        
        Private columnDatumSkontoBis As Global.System.Data.DataColumn
        
        Private columnIhrZeichen As Global.System.Data.DataColumn
        
        Private columnUnserZeichen As Global.System.Data.DataColumn
        
        Private columnBemerkung As Global.System.Data.DataColumn
        
        Private columnVerarbeitungshinweis As Global.System.Data.DataColumn
        
        Private columneMail_Abweichend As Global.System.Data.DataColumn
        
        Private columneMail_BE As Global.System.Data.DataColumn
        
        Private columneMail_WE As Global.System.Data.DataColumn
        
        Private columneMail_FM As Global.System.Data.DataColumn
        
        Private columneMail_BE_sent As Global.System.Data.DataColumn
        
        Private columneMail_WE_sent As Global.System.Data.DataColumn
        
        Private columneMail_FM_sent As Global.System.Data.DataColumn
        
        Private columnArtBenachrichtigung As Global.System.Data.DataColumn
        
        Private columnInfoFlag As Global.System.Data.DataColumn
        
        Private columnAnrufen As Global.System.Data.DataColumn
        
        Private columnModusAbholscheinAusgabe As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Artikel_KundenReservierung"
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
        Public ReadOnly Property VorgangNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVorgangNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property KundenNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKundenNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DatumOrderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatumOrder
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SkontoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSkonto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DatumSkontoBisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatumSkontoBis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IhrZeichenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIhrZeichen
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UnserZeichenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnserZeichen
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BemerkungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBemerkung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VerarbeitungshinweisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVerarbeitungshinweis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property eMail_AbweichendColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columneMail_Abweichend
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property eMail_BEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columneMail_BE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property eMail_WEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columneMail_WE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property eMail_FMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columneMail_FM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property eMail_BE_sentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columneMail_BE_sent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property eMail_WE_sentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columneMail_WE_sent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property eMail_FM_sentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columneMail_FM_sent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ArtBenachrichtigungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArtBenachrichtigung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InfoFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInfoFlag
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AnrufenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnrufen
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ModusAbholscheinAusgabeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModusAbholscheinAusgabe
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Artikel_KundenReservierungRow
            Get
                Return CType(Me.Rows(index),Artikel_KundenReservierungRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Artikel_KundenReservierungRowChanging As Artikel_KundenReservierungRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Artikel_KundenReservierungRowChanged As Artikel_KundenReservierungRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Artikel_KundenReservierungRowDeleting As Artikel_KundenReservierungRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Artikel_KundenReservierungRowDeleted As Artikel_KundenReservierungRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddArtikel_KundenReservierungRow(ByVal row As Artikel_KundenReservierungRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddArtikel_KundenReservierungRow(ByVal VorgangNr As String, ByVal KundenNr As Integer, ByVal DatumOrder As Date, ByVal Skonto As Double, ByVal DatumSkontoBis As Date, ByVal IhrZeichen As String, ByVal UnserZeichen As String, ByVal Bemerkung As String, ByVal Verarbeitungshinweis As String, ByVal eMail_Abweichend As String, ByVal eMail_BE As Boolean, ByVal eMail_WE As Boolean, ByVal eMail_FM As Boolean, ByVal eMail_BE_sent As Boolean, ByVal eMail_WE_sent As Boolean, ByVal eMail_FM_sent As Boolean, ByVal ArtBenachrichtigung As Short, ByVal InfoFlag As Integer, ByVal Anrufen As Boolean, ByVal ModusAbholscheinAusgabe As Short) As Artikel_KundenReservierungRow
            Dim rowArtikel_KundenReservierungRow As Artikel_KundenReservierungRow = CType(Me.NewRow,Artikel_KundenReservierungRow)
            Dim columnValuesArray() As Object = New Object() {VorgangNr, KundenNr, DatumOrder, Skonto, DatumSkontoBis, IhrZeichen, UnserZeichen, Bemerkung, Verarbeitungshinweis, eMail_Abweichend, eMail_BE, eMail_WE, eMail_FM, eMail_BE_sent, eMail_WE_sent, eMail_FM_sent, ArtBenachrichtigung, InfoFlag, Anrufen, ModusAbholscheinAusgabe}
            rowArtikel_KundenReservierungRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowArtikel_KundenReservierungRow)
            Return rowArtikel_KundenReservierungRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByVorgangNr(ByVal VorgangNr As String) As Artikel_KundenReservierungRow
            Return CType(Me.Rows.Find(New Object() {VorgangNr}),Artikel_KundenReservierungRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Artikel_KundenReservierungDataTable = CType(MyBase.Clone,Artikel_KundenReservierungDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Artikel_KundenReservierungDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnVorgangNr = MyBase.Columns("VorgangNr")
            Me.columnKundenNr = MyBase.Columns("KundenNr")
            Me.columnDatumOrder = MyBase.Columns("DatumOrder")
            Me.columnSkonto = MyBase.Columns("Skonto")
            Me.columnDatumSkontoBis = MyBase.Columns("DatumSkontoBis")
            Me.columnIhrZeichen = MyBase.Columns("IhrZeichen")
            Me.columnUnserZeichen = MyBase.Columns("UnserZeichen")
            Me.columnBemerkung = MyBase.Columns("Bemerkung")
            Me.columnVerarbeitungshinweis = MyBase.Columns("Verarbeitungshinweis")
            Me.columneMail_Abweichend = MyBase.Columns("eMail_Abweichend")
            Me.columneMail_BE = MyBase.Columns("eMail_BE")
            Me.columneMail_WE = MyBase.Columns("eMail_WE")
            Me.columneMail_FM = MyBase.Columns("eMail_FM")
            Me.columneMail_BE_sent = MyBase.Columns("eMail_BE_sent")
            Me.columneMail_WE_sent = MyBase.Columns("eMail_WE_sent")
            Me.columneMail_FM_sent = MyBase.Columns("eMail_FM_sent")
            Me.columnArtBenachrichtigung = MyBase.Columns("ArtBenachrichtigung")
            Me.columnInfoFlag = MyBase.Columns("InfoFlag")
            Me.columnAnrufen = MyBase.Columns("Anrufen")
            Me.columnModusAbholscheinAusgabe = MyBase.Columns("ModusAbholscheinAusgabe")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnVorgangNr = New Global.System.Data.DataColumn("VorgangNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVorgangNr)
            Me.columnKundenNr = New Global.System.Data.DataColumn("KundenNr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKundenNr)
            Me.columnDatumOrder = New Global.System.Data.DataColumn("DatumOrder", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatumOrder)
            Me.columnSkonto = New Global.System.Data.DataColumn("Skonto", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSkonto)
            Me.columnDatumSkontoBis = New Global.System.Data.DataColumn("DatumSkontoBis", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatumSkontoBis)
            Me.columnIhrZeichen = New Global.System.Data.DataColumn("IhrZeichen", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIhrZeichen)
            Me.columnUnserZeichen = New Global.System.Data.DataColumn("UnserZeichen", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnserZeichen)
            Me.columnBemerkung = New Global.System.Data.DataColumn("Bemerkung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBemerkung)
            Me.columnVerarbeitungshinweis = New Global.System.Data.DataColumn("Verarbeitungshinweis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVerarbeitungshinweis)
            Me.columneMail_Abweichend = New Global.System.Data.DataColumn("eMail_Abweichend", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneMail_Abweichend)
            Me.columneMail_BE = New Global.System.Data.DataColumn("eMail_BE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneMail_BE)
            Me.columneMail_WE = New Global.System.Data.DataColumn("eMail_WE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneMail_WE)
            Me.columneMail_FM = New Global.System.Data.DataColumn("eMail_FM", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneMail_FM)
            Me.columneMail_BE_sent = New Global.System.Data.DataColumn("eMail_BE_sent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneMail_BE_sent)
            Me.columneMail_WE_sent = New Global.System.Data.DataColumn("eMail_WE_sent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneMail_WE_sent)
            Me.columneMail_FM_sent = New Global.System.Data.DataColumn("eMail_FM_sent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneMail_FM_sent)
            Me.columnArtBenachrichtigung = New Global.System.Data.DataColumn("ArtBenachrichtigung", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArtBenachrichtigung)
            Me.columnInfoFlag = New Global.System.Data.DataColumn("InfoFlag", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInfoFlag)
            Me.columnAnrufen = New Global.System.Data.DataColumn("Anrufen", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnrufen)
            Me.columnModusAbholscheinAusgabe = New Global.System.Data.DataColumn("ModusAbholscheinAusgabe", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModusAbholscheinAusgabe)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnVorgangNr}, true))
            Me.columnVorgangNr.AllowDBNull = false
            Me.columnVorgangNr.Unique = true
            Me.columnVorgangNr.DefaultValue = CType("",String)
            Me.columnVorgangNr.MaxLength = 8
            Me.columnKundenNr.DefaultValue = CType(0,Integer)
            Me.columnSkonto.DefaultValue = CType(0,Double)
            Me.columnIhrZeichen.DefaultValue = CType("",String)
            Me.columnIhrZeichen.MaxLength = 50
            Me.columnUnserZeichen.DefaultValue = CType("",String)
            Me.columnUnserZeichen.MaxLength = 50
            Me.columnBemerkung.DefaultValue = CType("",String)
            Me.columnBemerkung.MaxLength = 30
            Me.columnVerarbeitungshinweis.DefaultValue = CType("",String)
            Me.columnVerarbeitungshinweis.MaxLength = 100
            Me.columneMail_Abweichend.DefaultValue = CType("",String)
            Me.columneMail_Abweichend.MaxLength = 100
            Me.columneMail_BE.DefaultValue = CType(false,Boolean)
            Me.columneMail_WE.DefaultValue = CType(false,Boolean)
            Me.columneMail_FM.DefaultValue = CType(false,Boolean)
            Me.columneMail_BE_sent.DefaultValue = CType(false,Boolean)
            Me.columneMail_WE_sent.DefaultValue = CType(false,Boolean)
            Me.columneMail_FM_sent.DefaultValue = CType(false,Boolean)
            Me.columnArtBenachrichtigung.DefaultValue = CType(0,Short)
            Me.columnInfoFlag.DefaultValue = CType(0,Integer)
            Me.columnAnrufen.AllowDBNull = false
            Me.columnAnrufen.DefaultValue = CType(false,Boolean)
            Me.columnModusAbholscheinAusgabe.DefaultValue = CType(0,Short)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewArtikel_KundenReservierungRow() As Artikel_KundenReservierungRow
            Return CType(Me.NewRow,Artikel_KundenReservierungRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Artikel_KundenReservierungRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Artikel_KundenReservierungRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Artikel_KundenReservierungRowChangedEvent) Is Nothing) Then
                RaiseEvent Artikel_KundenReservierungRowChanged(Me, New Artikel_KundenReservierungRowChangeEvent(CType(e.Row,Artikel_KundenReservierungRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Artikel_KundenReservierungRowChangingEvent) Is Nothing) Then
                RaiseEvent Artikel_KundenReservierungRowChanging(Me, New Artikel_KundenReservierungRowChangeEvent(CType(e.Row,Artikel_KundenReservierungRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Artikel_KundenReservierungRowDeletedEvent) Is Nothing) Then
                RaiseEvent Artikel_KundenReservierungRowDeleted(Me, New Artikel_KundenReservierungRowChangeEvent(CType(e.Row,Artikel_KundenReservierungRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Artikel_KundenReservierungRowDeletingEvent) Is Nothing) Then
                RaiseEvent Artikel_KundenReservierungRowDeleting(Me, New Artikel_KundenReservierungRowChangeEvent(CType(e.Row,Artikel_KundenReservierungRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveArtikel_KundenReservierungRow(ByVal row As Artikel_KundenReservierungRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As tblArtikel_KundenReservierung = New tblArtikel_KundenReservierung()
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
            attribute2.FixedValue = "Artikel_KundenReservierungDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Artikel_KundenReservierung_DetailsDataTable
        Inherits Global.System.Data.TypedTableBase(Of Artikel_KundenReservierung_DetailsRow)
        
        Private columnVorgangNr As Global.System.Data.DataColumn
        
        Private columnLfdNr As Global.System.Data.DataColumn
        
        Private columnArtikelIdent As Global.System.Data.DataColumn
        
        Private columnMengeBestellt As Global.System.Data.DataColumn
        
        Private columnMengeZugewiesen As Global.System.Data.DataColumn
        
        Private columnBest_VorgangNr As Global.System.Data.DataColumn
        
        Private columnBest_WE_VorgangNr As Global.System.Data.DataColumn
        
        Private columnBest_LfdNr As Global.System.Data.DataColumn
        
        Private columnVK As Global.System.Data.DataColumn
        
        Private columnvormerken As Global.System.Data.DataColumn
        
        Private columnVerlagBest As Global.System.Data.DataColumn
        
        Private columnBestAbt_Bemerkung As Global.System.Data.DataColumn
        
        Private columnMengeAusLagerGebucht As Global.System.Data.DataColumn
        
        Private columnLagerBuchungsDatum As Global.System.Data.DataColumn
        
        Private columnBemerkung As Global.System.Data.DataColumn
        
        Private columnMengeUrsprünglichBestellt As Global.System.Data.DataColumn
        
        Private columnZugewiesenDatum As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Artikel_KundenReservierung_Details"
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
        Public ReadOnly Property VorgangNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVorgangNr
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
        Public ReadOnly Property ArtikelIdentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArtikelIdent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MengeBestelltColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMengeBestellt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MengeZugewiesenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMengeZugewiesen
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Best_VorgangNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBest_VorgangNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Best_WE_VorgangNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBest_WE_VorgangNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Best_LfdNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBest_LfdNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property vormerkenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvormerken
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VerlagBestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVerlagBest
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BestAbt_BemerkungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBestAbt_Bemerkung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MengeAusLagerGebuchtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMengeAusLagerGebucht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LagerBuchungsDatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLagerBuchungsDatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BemerkungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBemerkung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MengeUrsprünglichBestelltColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMengeUrsprünglichBestellt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ZugewiesenDatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZugewiesenDatum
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Artikel_KundenReservierung_DetailsRow
            Get
                Return CType(Me.Rows(index),Artikel_KundenReservierung_DetailsRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Artikel_KundenReservierung_DetailsRowChanging As Artikel_KundenReservierung_DetailsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Artikel_KundenReservierung_DetailsRowChanged As Artikel_KundenReservierung_DetailsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Artikel_KundenReservierung_DetailsRowDeleting As Artikel_KundenReservierung_DetailsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Artikel_KundenReservierung_DetailsRowDeleted As Artikel_KundenReservierung_DetailsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddArtikel_KundenReservierung_DetailsRow(ByVal row As Artikel_KundenReservierung_DetailsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddArtikel_KundenReservierung_DetailsRow(ByVal parentArtikel_KundenReservierungRowByFK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details As Artikel_KundenReservierungRow, ByVal LfdNr As Short, ByVal ArtikelIdent As Integer, ByVal MengeBestellt As Double, ByVal MengeZugewiesen As Double, ByVal Best_VorgangNr As Integer, ByVal Best_WE_VorgangNr As Integer, ByVal Best_LfdNr As Short, ByVal VK As Double, ByVal vormerken As Boolean, ByVal VerlagBest As Boolean, ByVal BestAbt_Bemerkung As String, ByVal MengeAusLagerGebucht As Double, ByVal LagerBuchungsDatum As Date, ByVal Bemerkung As String, ByVal MengeUrsprünglichBestellt As Double, ByVal ZugewiesenDatum As Date) As Artikel_KundenReservierung_DetailsRow
            Dim rowArtikel_KundenReservierung_DetailsRow As Artikel_KundenReservierung_DetailsRow = CType(Me.NewRow,Artikel_KundenReservierung_DetailsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, LfdNr, ArtikelIdent, MengeBestellt, MengeZugewiesen, Best_VorgangNr, Best_WE_VorgangNr, Best_LfdNr, VK, vormerken, VerlagBest, BestAbt_Bemerkung, MengeAusLagerGebucht, LagerBuchungsDatum, Bemerkung, MengeUrsprünglichBestellt, ZugewiesenDatum}
            If (Not (parentArtikel_KundenReservierungRowByFK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details) Is Nothing) Then
                columnValuesArray(0) = parentArtikel_KundenReservierungRowByFK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details(0)
            End If
            rowArtikel_KundenReservierung_DetailsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowArtikel_KundenReservierung_DetailsRow)
            Return rowArtikel_KundenReservierung_DetailsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByVorgangNrLfdNr(ByVal VorgangNr As String, ByVal LfdNr As Short) As Artikel_KundenReservierung_DetailsRow
            Return CType(Me.Rows.Find(New Object() {VorgangNr, LfdNr}),Artikel_KundenReservierung_DetailsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Artikel_KundenReservierung_DetailsDataTable = CType(MyBase.Clone,Artikel_KundenReservierung_DetailsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Artikel_KundenReservierung_DetailsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnVorgangNr = MyBase.Columns("VorgangNr")
            Me.columnLfdNr = MyBase.Columns("LfdNr")
            Me.columnArtikelIdent = MyBase.Columns("ArtikelIdent")
            Me.columnMengeBestellt = MyBase.Columns("MengeBestellt")
            Me.columnMengeZugewiesen = MyBase.Columns("MengeZugewiesen")
            Me.columnBest_VorgangNr = MyBase.Columns("Best_VorgangNr")
            Me.columnBest_WE_VorgangNr = MyBase.Columns("Best_WE_VorgangNr")
            Me.columnBest_LfdNr = MyBase.Columns("Best_LfdNr")
            Me.columnVK = MyBase.Columns("VK")
            Me.columnvormerken = MyBase.Columns("vormerken")
            Me.columnVerlagBest = MyBase.Columns("VerlagBest")
            Me.columnBestAbt_Bemerkung = MyBase.Columns("BestAbt_Bemerkung")
            Me.columnMengeAusLagerGebucht = MyBase.Columns("MengeAusLagerGebucht")
            Me.columnLagerBuchungsDatum = MyBase.Columns("LagerBuchungsDatum")
            Me.columnBemerkung = MyBase.Columns("Bemerkung")
            Me.columnMengeUrsprünglichBestellt = MyBase.Columns("MengeUrsprünglichBestellt")
            Me.columnZugewiesenDatum = MyBase.Columns("ZugewiesenDatum")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnVorgangNr = New Global.System.Data.DataColumn("VorgangNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVorgangNr)
            Me.columnLfdNr = New Global.System.Data.DataColumn("LfdNr", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLfdNr)
            Me.columnArtikelIdent = New Global.System.Data.DataColumn("ArtikelIdent", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArtikelIdent)
            Me.columnMengeBestellt = New Global.System.Data.DataColumn("MengeBestellt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMengeBestellt)
            Me.columnMengeZugewiesen = New Global.System.Data.DataColumn("MengeZugewiesen", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMengeZugewiesen)
            Me.columnBest_VorgangNr = New Global.System.Data.DataColumn("Best_VorgangNr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBest_VorgangNr)
            Me.columnBest_WE_VorgangNr = New Global.System.Data.DataColumn("Best_WE_VorgangNr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBest_WE_VorgangNr)
            Me.columnBest_LfdNr = New Global.System.Data.DataColumn("Best_LfdNr", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBest_LfdNr)
            Me.columnVK = New Global.System.Data.DataColumn("VK", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVK)
            Me.columnvormerken = New Global.System.Data.DataColumn("vormerken", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvormerken)
            Me.columnVerlagBest = New Global.System.Data.DataColumn("VerlagBest", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVerlagBest)
            Me.columnBestAbt_Bemerkung = New Global.System.Data.DataColumn("BestAbt_Bemerkung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBestAbt_Bemerkung)
            Me.columnMengeAusLagerGebucht = New Global.System.Data.DataColumn("MengeAusLagerGebucht", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMengeAusLagerGebucht)
            Me.columnLagerBuchungsDatum = New Global.System.Data.DataColumn("LagerBuchungsDatum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLagerBuchungsDatum)
            Me.columnBemerkung = New Global.System.Data.DataColumn("Bemerkung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBemerkung)
            Me.columnMengeUrsprünglichBestellt = New Global.System.Data.DataColumn("MengeUrsprünglichBestellt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMengeUrsprünglichBestellt)
            Me.columnZugewiesenDatum = New Global.System.Data.DataColumn("ZugewiesenDatum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZugewiesenDatum)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnVorgangNr, Me.columnLfdNr}, true))
            Me.columnVorgangNr.AllowDBNull = false
            Me.columnVorgangNr.DefaultValue = CType("",String)
            Me.columnVorgangNr.MaxLength = 8
            Me.columnLfdNr.AllowDBNull = false
            Me.columnLfdNr.DefaultValue = CType(0,Short)
            Me.columnArtikelIdent.DefaultValue = CType(0,Integer)
            Me.columnMengeBestellt.DefaultValue = CType(0,Double)
            Me.columnMengeZugewiesen.DefaultValue = CType(0,Double)
            Me.columnBest_VorgangNr.DefaultValue = CType(0,Integer)
            Me.columnBest_WE_VorgangNr.DefaultValue = CType(0,Integer)
            Me.columnBest_LfdNr.DefaultValue = CType(0,Short)
            Me.columnVK.DefaultValue = CType(0,Double)
            Me.columnvormerken.AllowDBNull = false
            Me.columnvormerken.DefaultValue = CType(false,Boolean)
            Me.columnVerlagBest.AllowDBNull = false
            Me.columnVerlagBest.DefaultValue = CType(false,Boolean)
            Me.columnBestAbt_Bemerkung.DefaultValue = CType("",String)
            Me.columnBestAbt_Bemerkung.MaxLength = 2147483647
            Me.columnMengeAusLagerGebucht.DefaultValue = CType(0,Double)
            Me.columnBemerkung.DefaultValue = CType("",String)
            Me.columnBemerkung.MaxLength = 50
            Me.columnMengeUrsprünglichBestellt.AllowDBNull = false
            Me.columnMengeUrsprünglichBestellt.DefaultValue = CType(0,Double)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewArtikel_KundenReservierung_DetailsRow() As Artikel_KundenReservierung_DetailsRow
            Return CType(Me.NewRow,Artikel_KundenReservierung_DetailsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Artikel_KundenReservierung_DetailsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Artikel_KundenReservierung_DetailsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Artikel_KundenReservierung_DetailsRowChangedEvent) Is Nothing) Then
                RaiseEvent Artikel_KundenReservierung_DetailsRowChanged(Me, New Artikel_KundenReservierung_DetailsRowChangeEvent(CType(e.Row,Artikel_KundenReservierung_DetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Artikel_KundenReservierung_DetailsRowChangingEvent) Is Nothing) Then
                RaiseEvent Artikel_KundenReservierung_DetailsRowChanging(Me, New Artikel_KundenReservierung_DetailsRowChangeEvent(CType(e.Row,Artikel_KundenReservierung_DetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Artikel_KundenReservierung_DetailsRowDeletedEvent) Is Nothing) Then
                RaiseEvent Artikel_KundenReservierung_DetailsRowDeleted(Me, New Artikel_KundenReservierung_DetailsRowChangeEvent(CType(e.Row,Artikel_KundenReservierung_DetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Artikel_KundenReservierung_DetailsRowDeletingEvent) Is Nothing) Then
                RaiseEvent Artikel_KundenReservierung_DetailsRowDeleting(Me, New Artikel_KundenReservierung_DetailsRowChangeEvent(CType(e.Row,Artikel_KundenReservierung_DetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveArtikel_KundenReservierung_DetailsRow(ByVal row As Artikel_KundenReservierung_DetailsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As tblArtikel_KundenReservierung = New tblArtikel_KundenReservierung()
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
            attribute2.FixedValue = "Artikel_KundenReservierung_DetailsDataTable"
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
    Partial Public Class Artikel_KundenReservierungRow
        Inherits Global.System.Data.DataRow
        
        Private tableArtikel_KundenReservierung As Artikel_KundenReservierungDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableArtikel_KundenReservierung = CType(Me.Table,Artikel_KundenReservierungDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VorgangNr() As String
            Get
                Return CType(Me(Me.tableArtikel_KundenReservierung.VorgangNrColumn),String)
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.VorgangNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KundenNr() As Integer
            Get
                If Me.IsKundenNrNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung.KundenNrColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.KundenNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DatumOrder() As Date
            Get
                Try 
                    Return CType(Me(Me.tableArtikel_KundenReservierung.DatumOrderColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte DatumOrder in Tabelle Artikel_KundenReservierung ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.DatumOrderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Skonto() As Double
            Get
                If Me.IsSkontoNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung.SkontoColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.SkontoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DatumSkontoBis() As Date
            Get
                Try 
                    Return CType(Me(Me.tableArtikel_KundenReservierung.DatumSkontoBisColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte DatumSkontoBis in Tabelle Artikel_KundenReservierung ist DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.DatumSkontoBisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IhrZeichen() As String
            Get
                If Me.IsIhrZeichenNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung.IhrZeichenColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.IhrZeichenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UnserZeichen() As String
            Get
                If Me.IsUnserZeichenNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung.UnserZeichenColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.UnserZeichenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Bemerkung() As String
            Get
                If Me.IsBemerkungNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung.BemerkungColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.BemerkungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Verarbeitungshinweis() As String
            Get
                If Me.IsVerarbeitungshinweisNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung.VerarbeitungshinweisColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.VerarbeitungshinweisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property eMail_Abweichend() As String
            Get
                If Me.IseMail_AbweichendNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung.eMail_AbweichendColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.eMail_AbweichendColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property eMail_BE() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableArtikel_KundenReservierung.eMail_BEColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte eMail_BE in Tabelle Artikel_KundenReservierung ist DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.eMail_BEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property eMail_WE() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableArtikel_KundenReservierung.eMail_WEColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte eMail_WE in Tabelle Artikel_KundenReservierung ist DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.eMail_WEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property eMail_FM() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableArtikel_KundenReservierung.eMail_FMColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte eMail_FM in Tabelle Artikel_KundenReservierung ist DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.eMail_FMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property eMail_BE_sent() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableArtikel_KundenReservierung.eMail_BE_sentColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte eMail_BE_sent in Tabelle Artikel_KundenReservierung ist DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.eMail_BE_sentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property eMail_WE_sent() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableArtikel_KundenReservierung.eMail_WE_sentColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte eMail_WE_sent in Tabelle Artikel_KundenReservierung ist DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.eMail_WE_sentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property eMail_FM_sent() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableArtikel_KundenReservierung.eMail_FM_sentColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte eMail_FM_sent in Tabelle Artikel_KundenReservierung ist DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.eMail_FM_sentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ArtBenachrichtigung() As Short
            Get
                If Me.IsArtBenachrichtigungNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung.ArtBenachrichtigungColumn),Short)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.ArtBenachrichtigungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InfoFlag() As Integer
            Get
                If Me.IsInfoFlagNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung.InfoFlagColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.InfoFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Anrufen() As Boolean
            Get
                Return CType(Me(Me.tableArtikel_KundenReservierung.AnrufenColumn),Boolean)
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.AnrufenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ModusAbholscheinAusgabe() As Short
            Get
                If Me.IsModusAbholscheinAusgabeNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung.ModusAbholscheinAusgabeColumn),Short)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung.ModusAbholscheinAusgabeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsKundenNrNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung.KundenNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetKundenNrNull()
            Me(Me.tableArtikel_KundenReservierung.KundenNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDatumOrderNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung.DatumOrderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDatumOrderNull()
            Me(Me.tableArtikel_KundenReservierung.DatumOrderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSkontoNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung.SkontoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSkontoNull()
            Me(Me.tableArtikel_KundenReservierung.SkontoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDatumSkontoBisNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung.DatumSkontoBisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDatumSkontoBisNull()
            Me(Me.tableArtikel_KundenReservierung.DatumSkontoBisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIhrZeichenNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung.IhrZeichenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIhrZeichenNull()
            Me(Me.tableArtikel_KundenReservierung.IhrZeichenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUnserZeichenNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung.UnserZeichenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUnserZeichenNull()
            Me(Me.tableArtikel_KundenReservierung.UnserZeichenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBemerkungNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung.BemerkungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBemerkungNull()
            Me(Me.tableArtikel_KundenReservierung.BemerkungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVerarbeitungshinweisNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung.VerarbeitungshinweisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVerarbeitungshinweisNull()
            Me(Me.tableArtikel_KundenReservierung.VerarbeitungshinweisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IseMail_AbweichendNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung.eMail_AbweichendColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SeteMail_AbweichendNull()
            Me(Me.tableArtikel_KundenReservierung.eMail_AbweichendColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IseMail_BENull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung.eMail_BEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SeteMail_BENull()
            Me(Me.tableArtikel_KundenReservierung.eMail_BEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IseMail_WENull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung.eMail_WEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SeteMail_WENull()
            Me(Me.tableArtikel_KundenReservierung.eMail_WEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IseMail_FMNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung.eMail_FMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SeteMail_FMNull()
            Me(Me.tableArtikel_KundenReservierung.eMail_FMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IseMail_BE_sentNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung.eMail_BE_sentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SeteMail_BE_sentNull()
            Me(Me.tableArtikel_KundenReservierung.eMail_BE_sentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IseMail_WE_sentNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung.eMail_WE_sentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SeteMail_WE_sentNull()
            Me(Me.tableArtikel_KundenReservierung.eMail_WE_sentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IseMail_FM_sentNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung.eMail_FM_sentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SeteMail_FM_sentNull()
            Me(Me.tableArtikel_KundenReservierung.eMail_FM_sentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsArtBenachrichtigungNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung.ArtBenachrichtigungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetArtBenachrichtigungNull()
            Me(Me.tableArtikel_KundenReservierung.ArtBenachrichtigungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInfoFlagNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung.InfoFlagColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInfoFlagNull()
            Me(Me.tableArtikel_KundenReservierung.InfoFlagColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsModusAbholscheinAusgabeNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung.ModusAbholscheinAusgabeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetModusAbholscheinAusgabeNull()
            Me(Me.tableArtikel_KundenReservierung.ModusAbholscheinAusgabeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function GetArtikel_KundenReservierung_DetailsRows() As Artikel_KundenReservierung_DetailsRow()
            If (Me.Table.ChildRelations("FK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details") Is Nothing) Then
                Return New Artikel_KundenReservierung_DetailsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details")),Artikel_KundenReservierung_DetailsRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Artikel_KundenReservierung_DetailsRow
        Inherits Global.System.Data.DataRow
        
        Private tableArtikel_KundenReservierung_Details As Artikel_KundenReservierung_DetailsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableArtikel_KundenReservierung_Details = CType(Me.Table,Artikel_KundenReservierung_DetailsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VorgangNr() As String
            Get
                Return CType(Me(Me.tableArtikel_KundenReservierung_Details.VorgangNrColumn),String)
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung_Details.VorgangNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LfdNr() As Short
            Get
                Return CType(Me(Me.tableArtikel_KundenReservierung_Details.LfdNrColumn),Short)
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung_Details.LfdNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ArtikelIdent() As Integer
            Get
                If Me.IsArtikelIdentNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung_Details.ArtikelIdentColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung_Details.ArtikelIdentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MengeBestellt() As Double
            Get
                If Me.IsMengeBestelltNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung_Details.MengeBestelltColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung_Details.MengeBestelltColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MengeZugewiesen() As Double
            Get
                If Me.IsMengeZugewiesenNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung_Details.MengeZugewiesenColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung_Details.MengeZugewiesenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Best_VorgangNr() As Integer
            Get
                If Me.IsBest_VorgangNrNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung_Details.Best_VorgangNrColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung_Details.Best_VorgangNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Best_WE_VorgangNr() As Integer
            Get
                If Me.IsBest_WE_VorgangNrNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung_Details.Best_WE_VorgangNrColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung_Details.Best_WE_VorgangNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Best_LfdNr() As Short
            Get
                If Me.IsBest_LfdNrNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung_Details.Best_LfdNrColumn),Short)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung_Details.Best_LfdNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VK() As Double
            Get
                If Me.IsVKNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung_Details.VKColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung_Details.VKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property vormerken() As Boolean
            Get
                Return CType(Me(Me.tableArtikel_KundenReservierung_Details.vormerkenColumn),Boolean)
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung_Details.vormerkenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VerlagBest() As Boolean
            Get
                Return CType(Me(Me.tableArtikel_KundenReservierung_Details.VerlagBestColumn),Boolean)
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung_Details.VerlagBestColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BestAbt_Bemerkung() As String
            Get
                If Me.IsBestAbt_BemerkungNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung_Details.BestAbt_BemerkungColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung_Details.BestAbt_BemerkungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MengeAusLagerGebucht() As Double
            Get
                If Me.IsMengeAusLagerGebuchtNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung_Details.MengeAusLagerGebuchtColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung_Details.MengeAusLagerGebuchtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LagerBuchungsDatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableArtikel_KundenReservierung_Details.LagerBuchungsDatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LagerBuchungsDatum in Tabelle Artikel_KundenReservierung_De"& _ 
                            "tails ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung_Details.LagerBuchungsDatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Bemerkung() As String
            Get
                If Me.IsBemerkungNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArtikel_KundenReservierung_Details.BemerkungColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung_Details.BemerkungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MengeUrsprünglichBestellt() As Double
            Get
                Return CType(Me(Me.tableArtikel_KundenReservierung_Details.MengeUrsprünglichBestelltColumn),Double)
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung_Details.MengeUrsprünglichBestelltColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZugewiesenDatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableArtikel_KundenReservierung_Details.ZugewiesenDatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ZugewiesenDatum in Tabelle Artikel_KundenReservierung_Deta"& _ 
                            "ils ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel_KundenReservierung_Details.ZugewiesenDatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Artikel_KundenReservierungRow() As Artikel_KundenReservierungRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details")),Artikel_KundenReservierungRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsArtikelIdentNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung_Details.ArtikelIdentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetArtikelIdentNull()
            Me(Me.tableArtikel_KundenReservierung_Details.ArtikelIdentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMengeBestelltNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung_Details.MengeBestelltColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMengeBestelltNull()
            Me(Me.tableArtikel_KundenReservierung_Details.MengeBestelltColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMengeZugewiesenNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung_Details.MengeZugewiesenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMengeZugewiesenNull()
            Me(Me.tableArtikel_KundenReservierung_Details.MengeZugewiesenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBest_VorgangNrNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung_Details.Best_VorgangNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBest_VorgangNrNull()
            Me(Me.tableArtikel_KundenReservierung_Details.Best_VorgangNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBest_WE_VorgangNrNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung_Details.Best_WE_VorgangNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBest_WE_VorgangNrNull()
            Me(Me.tableArtikel_KundenReservierung_Details.Best_WE_VorgangNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBest_LfdNrNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung_Details.Best_LfdNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBest_LfdNrNull()
            Me(Me.tableArtikel_KundenReservierung_Details.Best_LfdNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVKNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung_Details.VKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVKNull()
            Me(Me.tableArtikel_KundenReservierung_Details.VKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBestAbt_BemerkungNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung_Details.BestAbt_BemerkungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBestAbt_BemerkungNull()
            Me(Me.tableArtikel_KundenReservierung_Details.BestAbt_BemerkungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMengeAusLagerGebuchtNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung_Details.MengeAusLagerGebuchtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMengeAusLagerGebuchtNull()
            Me(Me.tableArtikel_KundenReservierung_Details.MengeAusLagerGebuchtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLagerBuchungsDatumNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung_Details.LagerBuchungsDatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLagerBuchungsDatumNull()
            Me(Me.tableArtikel_KundenReservierung_Details.LagerBuchungsDatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBemerkungNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung_Details.BemerkungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBemerkungNull()
            Me(Me.tableArtikel_KundenReservierung_Details.BemerkungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsZugewiesenDatumNull() As Boolean
            Return Me.IsNull(Me.tableArtikel_KundenReservierung_Details.ZugewiesenDatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetZugewiesenDatumNull()
            Me(Me.tableArtikel_KundenReservierung_Details.ZugewiesenDatumColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Class Artikel_KundenReservierungRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Artikel_KundenReservierungRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Artikel_KundenReservierungRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Artikel_KundenReservierungRow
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
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Class Artikel_KundenReservierung_DetailsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Artikel_KundenReservierung_DetailsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Artikel_KundenReservierung_DetailsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Artikel_KundenReservierung_DetailsRow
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
