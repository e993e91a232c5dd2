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
 Global.System.Xml.Serialization.XmlRootAttribute("Artikel"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class Artikel
    Inherits Global.System.Data.DataSet
    
    Private tableArtikel As ArtikelDataTable
    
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Artikel")) Is Nothing) Then
                MyBase.Tables.Add(New ArtikelDataTable(ds.Tables("Artikel")))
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
    Public ReadOnly Property _Artikel() As ArtikelDataTable
        Get
            Return Me.tableArtikel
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
        Dim cln As Artikel = CType(MyBase.Clone,Artikel)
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("Artikel")) Is Nothing) Then
                MyBase.Tables.Add(New ArtikelDataTable(ds.Tables("Artikel")))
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
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
        Me.tableArtikel = CType(MyBase.Tables("Artikel"),ArtikelDataTable)
        If (initTable = true) Then
            If (Not (Me.tableArtikel) Is Nothing) Then
                Me.tableArtikel.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "Artikel"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Artikel.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableArtikel = New ArtikelDataTable
        MyBase.Tables.Add(Me.tableArtikel)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerialize_Artikel() As Boolean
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
        Dim ds As Artikel = New Artikel
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    Public Delegate Sub ArtikelRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtikelRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class ArtikelDataTable
        Inherits Global.System.Data.TypedTableBase(Of ArtikelRow)
        
        Private columnNummer As Global.System.Data.DataColumn
        
        Private columnBestellNr As Global.System.Data.DataColumn
        
        Private columnHKZ As Global.System.Data.DataColumn
        
        Private columnArtikelNummer As Global.System.Data.DataColumn
        
        Private columnText1 As Global.System.Data.DataColumn
        
        Private columnText2 As Global.System.Data.DataColumn
        
        Private columnText3 As Global.System.Data.DataColumn
        
        Private columnPreisPer As Global.System.Data.DataColumn
        
        Private columnMengenEinheit As Global.System.Data.DataColumn
        
        Private columnMatchCode As Global.System.Data.DataColumn
        
        Private columnBrutto As Global.System.Data.DataColumn
        
        Private columnNetto As Global.System.Data.DataColumn
        
        Private columnWerks As Global.System.Data.DataColumn
        
        Private columnLohnMinuten As Global.System.Data.DataColumn
        
        Private columnEKMulti As Global.System.Data.DataColumn
        
        Private columnVKMulti As Global.System.Data.DataColumn
        
        Private columnVerarbeit1 As Global.System.Data.DataColumn
        
        Private columnVerarbeit2 As Global.System.Data.DataColumn
        
        Private columnRabattGr As Global.System.Data.DataColumn
        
        Private columnHauptWarenGruppe As Global.System.Data.DataColumn
        
        Private columnUnterWarenGruppe As Global.System.Data.DataColumn
        
        Private columnEK As Global.System.Data.DataColumn
        
        Private columnVKZuschlag As Global.System.Data.DataColumn
        
        Private columnVKListe As Global.System.Data.DataColumn
        
        Private columnEKFest As Global.System.Data.DataColumn
        
        Private columnVKListeFest As Global.System.Data.DataColumn
        
        Private columnVKZuschlagFest As Global.System.Data.DataColumn
        
        Private columnAnlageDatum As Global.System.Data.DataColumn
        
        Private columnAenderungsDatum As Global.System.Data.DataColumn
        
        Private columnPreisAenderungsDatum As Global.System.Data.DataColumn
        
        Private columnBewegungsDatum As Global.System.Data.DataColumn
        
        Private columnTextKz As Global.System.Data.DataColumn
        
        Private columnLangTextSchluessel As Global.System.Data.DataColumn
        
        Private columnAlternativeArtikelNr As Global.System.Data.DataColumn
        
        Private columnKatalogSeite As Global.System.Data.DataColumn
        
        Private columnCU As Global.System.Data.DataColumn
        
        Private columnCU_Kz As Global.System.Data.DataColumn
        
        Private columnCU_Gewicht As Global.System.Data.DataColumn
        
        Private columnEuroArtikelNr As Global.System.Data.DataColumn
        
        Private columnAnbindungsNr As Global.System.Data.DataColumn
        
        Private columnKostenArt As Global.System.Data.DataColumn
        
        Private columnVerpackungsMenge As Global.System.Data.DataColumn
        
        Private columnRevKürzel As Global.System.Data.DataColumn
        
        Private columnRevNummer As Global.System.Data.DataColumn
        
        Private columnEigenerTextVorhanden As Global.System.Data.DataColumn
        
        Private columnVerkauft As Global.System.Data.DataColumn
        
        Private columnSuchWortSatzNummer As Global.System.Data.DataColumn
        
        Private columnDurchSchnittsPreis As Global.System.Data.DataColumn
        
        Private columnKennung As Global.System.Data.DataColumn
        
        Private columnLetztEKDatum As Global.System.Data.DataColumn
        
        Private columnMwst As Global.System.Data.DataColumn
        
        Private columnBestellen_BeiHkz As Global.System.Data.DataColumn
        
        Private columnLohnMinutenManuell As Global.System.Data.DataColumn
        
        Private columnLangTextDisabled As Global.System.Data.DataColumn
        
        Private columnLetzterEk As Global.System.Data.DataColumn
        
        Private columnHerstellerNr As Global.System.Data.DataColumn
        
        Private columnZuschlGr As Global.System.Data.DataColumn
        
        Private columnLangTextImmerDrucken As Global.System.Data.DataColumn
        
        Private columnZeitmarke As Global.System.Data.DataColumn
        
        Private columnWurdeVerkauft As Global.System.Data.DataColumn
        
        Private columnEigeneLohnminuten As Global.System.Data.DataColumn
        
        Private columnLetzterBrutto As Global.System.Data.DataColumn
        
        Private columnLetzterNetto As Global.System.Data.DataColumn
        
        Private columnLetzterWerks As Global.System.Data.DataColumn
        
        Private columnLetztePreispflege As Global.System.Data.DataColumn
        
        Private columnLetzterEKMulti As Global.System.Data.DataColumn
        
        Private columnKostenstelle As Global.System.Data.DataColumn
        
        Private columnRegieZuschlagsMultiFest As Global.System.Data.DataColumn
        
        Private columnAuftragZuschlagsMultiFest As Global.System.Data.DataColumn
        
        Private columnArtikelMemo As Global.System.Data.DataColumn
        
        Private columnPara35Anteil As Global.System.Data.DataColumn
        
        Private columnGelöscht As Global.System.Data.DataColumn
        
        Private columnLöschDatum As Global.System.Data.DataColumn
        
        Private columnNotiz_anzeigen As Global.System.Data.DataColumn
        
        Private columnHauptArtikel As Global.System.Data.DataColumn
        
        Private columneCIATss As Global.System.Data.DataColumn
        
        Private columnPraefUrsprung As Global.System.Data.DataColumn
        
        Private columnHandelUrsprung As Global.System.Data.DataColumn
        
        Private columnGewicht As Global.System.Data.DataColumn
        
        Private columnZollNummer As Global.System.Data.DataColumn
        
        Private Shared columnAnlageDatum_defaultValue As Date = Global.System.DateTime.Parse("1900-01-01T00:00:00")
        
        Private Shared columnAenderungsDatum_defaultValue As Date = Global.System.DateTime.Parse("1900-01-01T00:00:00")
        
        Private Shared columnPreisAenderungsDatum_defaultValue As Date = Global.System.DateTime.Parse("1900-01-01T00:00:00")
        
        Private Shared columnBewegungsDatum_defaultValue As Date = Global.System.DateTime.Parse("1900-01-01T00:00:00")
        
        Private Shared columnLetztEKDatum_defaultValue As Date = Global.System.DateTime.Parse("1900-01-01T00:00:00")
        
        Private Shared columnLetztePreispflege_defaultValue As Date = Global.System.DateTime.Parse("1900-01-01T00:00:00")
        
        Private Shared columnLöschDatum_defaultValue As Date = Global.System.DateTime.Parse("1900-01-01T00:00:00")
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Artikel"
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
        Public ReadOnly Property NummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNummer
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
        Public ReadOnly Property HKZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHKZ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ArtikelNummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArtikelNummer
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
        Public ReadOnly Property Text3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnText3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PreisPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreisPer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MengenEinheitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMengenEinheit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MatchCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMatchCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BruttoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBrutto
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
        Public ReadOnly Property WerksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWerks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LohnMinutenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLohnMinuten
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EKMultiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEKMulti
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
        Public ReadOnly Property Verarbeit1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVerarbeit1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Verarbeit2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVerarbeit2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RabattGrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRabattGr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HauptWarenGruppeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHauptWarenGruppe
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UnterWarenGruppeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnterWarenGruppe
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
        Public ReadOnly Property VKZuschlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVKZuschlag
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VKListeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVKListe
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EKFestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEKFest
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VKListeFestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVKListeFest
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VKZuschlagFestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVKZuschlagFest
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AnlageDatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnlageDatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AenderungsDatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAenderungsDatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PreisAenderungsDatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreisAenderungsDatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BewegungsDatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBewegungsDatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TextKzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTextKz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LangTextSchluesselColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLangTextSchluessel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AlternativeArtikelNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAlternativeArtikelNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property KatalogSeiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKatalogSeite
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CU_KzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCU_Kz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CU_GewichtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCU_Gewicht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EuroArtikelNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEuroArtikelNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AnbindungsNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnbindungsNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property KostenArtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKostenArt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VerpackungsMengeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVerpackungsMenge
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RevKürzelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevKürzel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RevNummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevNummer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EigenerTextVorhandenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEigenerTextVorhanden
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VerkauftColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVerkauft
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SuchWortSatzNummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuchWortSatzNummer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DurchSchnittsPreisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDurchSchnittsPreis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property KennungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKennung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LetztEKDatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetztEKDatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MwstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMwst
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Bestellen_BeiHkzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBestellen_BeiHkz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LohnMinutenManuellColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLohnMinutenManuell
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LangTextDisabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLangTextDisabled
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LetzterEkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetzterEk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HerstellerNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHerstellerNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ZuschlGrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZuschlGr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LangTextImmerDruckenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLangTextImmerDrucken
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ZeitmarkeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZeitmarke
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property WurdeVerkauftColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWurdeVerkauft
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EigeneLohnminutenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEigeneLohnminuten
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LetzterBruttoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetzterBrutto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LetzterNettoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetzterNetto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LetzterWerksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetzterWerks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LetztePreispflegeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetztePreispflege
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LetzterEKMultiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetzterEKMulti
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property KostenstelleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKostenstelle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RegieZuschlagsMultiFestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRegieZuschlagsMultiFest
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AuftragZuschlagsMultiFestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAuftragZuschlagsMultiFest
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ArtikelMemoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArtikelMemo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Para35AnteilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPara35Anteil
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GelöschtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGelöscht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LöschDatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLöschDatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Notiz_anzeigenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotiz_anzeigen
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HauptArtikelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHauptArtikel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property eCIATssColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columneCIATss
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PraefUrsprungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPraefUrsprung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HandelUrsprungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHandelUrsprung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GewichtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGewicht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ZollNummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZollNummer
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ArtikelRow
            Get
                Return CType(Me.Rows(index),ArtikelRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ArtikelRowChanging As ArtikelRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ArtikelRowChanged As ArtikelRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ArtikelRowDeleting As ArtikelRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ArtikelRowDeleted As ArtikelRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddArtikelRow(ByVal row As ArtikelRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddArtikelRow( _
                    ByVal BestellNr As String,  _
                    ByVal HKZ As String,  _
                    ByVal ArtikelNummer As String,  _
                    ByVal Text1 As String,  _
                    ByVal Text2 As String,  _
                    ByVal Text3 As String,  _
                    ByVal PreisPer As Short,  _
                    ByVal MengenEinheit As String,  _
                    ByVal MatchCode As String,  _
                    ByVal Brutto As Double,  _
                    ByVal Netto As Double,  _
                    ByVal Werks As Double,  _
                    ByVal LohnMinuten As Double,  _
                    ByVal EKMulti As Double,  _
                    ByVal VKMulti As Double,  _
                    ByVal Verarbeit1 As String,  _
                    ByVal Verarbeit2 As String,  _
                    ByVal RabattGr As String,  _
                    ByVal HauptWarenGruppe As String,  _
                    ByVal UnterWarenGruppe As String,  _
                    ByVal EK As Double,  _
                    ByVal VKZuschlag As Double,  _
                    ByVal VKListe As Double,  _
                    ByVal EKFest As Boolean,  _
                    ByVal VKListeFest As Boolean,  _
                    ByVal VKZuschlagFest As Boolean,  _
                    ByVal AnlageDatum As Date,  _
                    ByVal AenderungsDatum As Date,  _
                    ByVal PreisAenderungsDatum As Date,  _
                    ByVal BewegungsDatum As Date,  _
                    ByVal TextKz As Short,  _
                    ByVal LangTextSchluessel As String,  _
                    ByVal AlternativeArtikelNr As String,  _
                    ByVal KatalogSeite As String,  _
                    ByVal CU As String,  _
                    ByVal CU_Kz As Short,  _
                    ByVal CU_Gewicht As Double,  _
                    ByVal EuroArtikelNr As String,  _
                    ByVal AnbindungsNr As String,  _
                    ByVal KostenArt As Short,  _
                    ByVal VerpackungsMenge As Short,  _
                    ByVal RevKürzel As String,  _
                    ByVal RevNummer As String,  _
                    ByVal EigenerTextVorhanden As Boolean,  _
                    ByVal Verkauft As Double,  _
                    ByVal SuchWortSatzNummer As Integer,  _
                    ByVal DurchSchnittsPreis As Double,  _
                    ByVal Kennung As Integer,  _
                    ByVal LetztEKDatum As Date,  _
                    ByVal Mwst As String,  _
                    ByVal Bestellen_BeiHkz As String,  _
                    ByVal LohnMinutenManuell As Boolean,  _
                    ByVal LangTextDisabled As Boolean,  _
                    ByVal LetzterEk As Double,  _
                    ByVal HerstellerNr As String,  _
                    ByVal ZuschlGr As String,  _
                    ByVal LangTextImmerDrucken As Boolean,  _
                    ByVal Zeitmarke() As Byte,  _
                    ByVal WurdeVerkauft As Boolean,  _
                    ByVal EigeneLohnminuten As Double,  _
                    ByVal LetzterBrutto As Double,  _
                    ByVal LetzterNetto As Double,  _
                    ByVal LetzterWerks As Double,  _
                    ByVal LetztePreispflege As Date,  _
                    ByVal LetzterEKMulti As Double,  _
                    ByVal Kostenstelle As String,  _
                    ByVal RegieZuschlagsMultiFest As Double,  _
                    ByVal AuftragZuschlagsMultiFest As Double,  _
                    ByVal ArtikelMemo As String,  _
                    ByVal Para35Anteil As Double,  _
                    ByVal Gelöscht As Boolean,  _
                    ByVal LöschDatum As Date,  _
                    ByVal Notiz_anzeigen As Boolean,  _
                    ByVal HauptArtikel As Boolean,  _
                    ByVal eCIATss As String,  _
                    ByVal PraefUrsprung As String,  _
                    ByVal HandelUrsprung As String,  _
                    ByVal Gewicht As Double,  _
                    ByVal ZollNummer As String) As ArtikelRow
            Dim rowArtikelRow As ArtikelRow = CType(Me.NewRow,ArtikelRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, BestellNr, HKZ, ArtikelNummer, Text1, Text2, Text3, PreisPer, MengenEinheit, MatchCode, Brutto, Netto, Werks, LohnMinuten, EKMulti, VKMulti, Verarbeit1, Verarbeit2, RabattGr, HauptWarenGruppe, UnterWarenGruppe, EK, VKZuschlag, VKListe, EKFest, VKListeFest, VKZuschlagFest, AnlageDatum, AenderungsDatum, PreisAenderungsDatum, BewegungsDatum, TextKz, LangTextSchluessel, AlternativeArtikelNr, KatalogSeite, CU, CU_Kz, CU_Gewicht, EuroArtikelNr, AnbindungsNr, KostenArt, VerpackungsMenge, RevKürzel, RevNummer, EigenerTextVorhanden, Verkauft, SuchWortSatzNummer, DurchSchnittsPreis, Kennung, LetztEKDatum, Mwst, Bestellen_BeiHkz, LohnMinutenManuell, LangTextDisabled, LetzterEk, HerstellerNr, ZuschlGr, LangTextImmerDrucken, Zeitmarke, WurdeVerkauft, EigeneLohnminuten, LetzterBrutto, LetzterNetto, LetzterWerks, LetztePreispflege, LetzterEKMulti, Kostenstelle, RegieZuschlagsMultiFest, AuftragZuschlagsMultiFest, ArtikelMemo, Para35Anteil, Gelöscht, LöschDatum, Notiz_anzeigen, HauptArtikel, eCIATss, PraefUrsprung, HandelUrsprung, Gewicht, ZollNummer}
            rowArtikelRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowArtikelRow)
            Return rowArtikelRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByNummer(ByVal Nummer As Integer) As ArtikelRow
            Return CType(Me.Rows.Find(New Object() {Nummer}),ArtikelRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ArtikelDataTable = CType(MyBase.Clone,ArtikelDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ArtikelDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnNummer = MyBase.Columns("Nummer")
            Me.columnBestellNr = MyBase.Columns("BestellNr")
            Me.columnHKZ = MyBase.Columns("HKZ")
            Me.columnArtikelNummer = MyBase.Columns("ArtikelNummer")
            Me.columnText1 = MyBase.Columns("Text1")
            Me.columnText2 = MyBase.Columns("Text2")
            Me.columnText3 = MyBase.Columns("Text3")
            Me.columnPreisPer = MyBase.Columns("PreisPer")
            Me.columnMengenEinheit = MyBase.Columns("MengenEinheit")
            Me.columnMatchCode = MyBase.Columns("MatchCode")
            Me.columnBrutto = MyBase.Columns("Brutto")
            Me.columnNetto = MyBase.Columns("Netto")
            Me.columnWerks = MyBase.Columns("Werks")
            Me.columnLohnMinuten = MyBase.Columns("LohnMinuten")
            Me.columnEKMulti = MyBase.Columns("EKMulti")
            Me.columnVKMulti = MyBase.Columns("VKMulti")
            Me.columnVerarbeit1 = MyBase.Columns("Verarbeit1")
            Me.columnVerarbeit2 = MyBase.Columns("Verarbeit2")
            Me.columnRabattGr = MyBase.Columns("RabattGr")
            Me.columnHauptWarenGruppe = MyBase.Columns("HauptWarenGruppe")
            Me.columnUnterWarenGruppe = MyBase.Columns("UnterWarenGruppe")
            Me.columnEK = MyBase.Columns("EK")
            Me.columnVKZuschlag = MyBase.Columns("VKZuschlag")
            Me.columnVKListe = MyBase.Columns("VKListe")
            Me.columnEKFest = MyBase.Columns("EKFest")
            Me.columnVKListeFest = MyBase.Columns("VKListeFest")
            Me.columnVKZuschlagFest = MyBase.Columns("VKZuschlagFest")
            Me.columnAnlageDatum = MyBase.Columns("AnlageDatum")
            Me.columnAenderungsDatum = MyBase.Columns("AenderungsDatum")
            Me.columnPreisAenderungsDatum = MyBase.Columns("PreisAenderungsDatum")
            Me.columnBewegungsDatum = MyBase.Columns("BewegungsDatum")
            Me.columnTextKz = MyBase.Columns("TextKz")
            Me.columnLangTextSchluessel = MyBase.Columns("LangTextSchluessel")
            Me.columnAlternativeArtikelNr = MyBase.Columns("AlternativeArtikelNr")
            Me.columnKatalogSeite = MyBase.Columns("KatalogSeite")
            Me.columnCU = MyBase.Columns("CU")
            Me.columnCU_Kz = MyBase.Columns("CU_Kz")
            Me.columnCU_Gewicht = MyBase.Columns("CU_Gewicht")
            Me.columnEuroArtikelNr = MyBase.Columns("EuroArtikelNr")
            Me.columnAnbindungsNr = MyBase.Columns("AnbindungsNr")
            Me.columnKostenArt = MyBase.Columns("KostenArt")
            Me.columnVerpackungsMenge = MyBase.Columns("VerpackungsMenge")
            Me.columnRevKürzel = MyBase.Columns("RevKürzel")
            Me.columnRevNummer = MyBase.Columns("RevNummer")
            Me.columnEigenerTextVorhanden = MyBase.Columns("EigenerTextVorhanden")
            Me.columnVerkauft = MyBase.Columns("Verkauft")
            Me.columnSuchWortSatzNummer = MyBase.Columns("SuchWortSatzNummer")
            Me.columnDurchSchnittsPreis = MyBase.Columns("DurchSchnittsPreis")
            Me.columnKennung = MyBase.Columns("Kennung")
            Me.columnLetztEKDatum = MyBase.Columns("LetztEKDatum")
            Me.columnMwst = MyBase.Columns("Mwst")
            Me.columnBestellen_BeiHkz = MyBase.Columns("Bestellen_BeiHkz")
            Me.columnLohnMinutenManuell = MyBase.Columns("LohnMinutenManuell")
            Me.columnLangTextDisabled = MyBase.Columns("LangTextDisabled")
            Me.columnLetzterEk = MyBase.Columns("LetzterEk")
            Me.columnHerstellerNr = MyBase.Columns("HerstellerNr")
            Me.columnZuschlGr = MyBase.Columns("ZuschlGr")
            Me.columnLangTextImmerDrucken = MyBase.Columns("LangTextImmerDrucken")
            Me.columnZeitmarke = MyBase.Columns("Zeitmarke")
            Me.columnWurdeVerkauft = MyBase.Columns("WurdeVerkauft")
            Me.columnEigeneLohnminuten = MyBase.Columns("EigeneLohnminuten")
            Me.columnLetzterBrutto = MyBase.Columns("LetzterBrutto")
            Me.columnLetzterNetto = MyBase.Columns("LetzterNetto")
            Me.columnLetzterWerks = MyBase.Columns("LetzterWerks")
            Me.columnLetztePreispflege = MyBase.Columns("LetztePreispflege")
            Me.columnLetzterEKMulti = MyBase.Columns("LetzterEKMulti")
            Me.columnKostenstelle = MyBase.Columns("Kostenstelle")
            Me.columnRegieZuschlagsMultiFest = MyBase.Columns("RegieZuschlagsMultiFest")
            Me.columnAuftragZuschlagsMultiFest = MyBase.Columns("AuftragZuschlagsMultiFest")
            Me.columnArtikelMemo = MyBase.Columns("ArtikelMemo")
            Me.columnPara35Anteil = MyBase.Columns("Para35Anteil")
            Me.columnGelöscht = MyBase.Columns("Gelöscht")
            Me.columnLöschDatum = MyBase.Columns("LöschDatum")
            Me.columnNotiz_anzeigen = MyBase.Columns("Notiz_anzeigen")
            Me.columnHauptArtikel = MyBase.Columns("HauptArtikel")
            Me.columneCIATss = MyBase.Columns("eCIATss")
            Me.columnPraefUrsprung = MyBase.Columns("PraefUrsprung")
            Me.columnHandelUrsprung = MyBase.Columns("HandelUrsprung")
            Me.columnGewicht = MyBase.Columns("Gewicht")
            Me.columnZollNummer = MyBase.Columns("ZollNummer")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnNummer = New Global.System.Data.DataColumn("Nummer", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNummer)
            Me.columnBestellNr = New Global.System.Data.DataColumn("BestellNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBestellNr)
            Me.columnHKZ = New Global.System.Data.DataColumn("HKZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHKZ)
            Me.columnArtikelNummer = New Global.System.Data.DataColumn("ArtikelNummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArtikelNummer)
            Me.columnText1 = New Global.System.Data.DataColumn("Text1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnText1)
            Me.columnText2 = New Global.System.Data.DataColumn("Text2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnText2)
            Me.columnText3 = New Global.System.Data.DataColumn("Text3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnText3)
            Me.columnPreisPer = New Global.System.Data.DataColumn("PreisPer", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreisPer)
            Me.columnMengenEinheit = New Global.System.Data.DataColumn("MengenEinheit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMengenEinheit)
            Me.columnMatchCode = New Global.System.Data.DataColumn("MatchCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMatchCode)
            Me.columnBrutto = New Global.System.Data.DataColumn("Brutto", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBrutto)
            Me.columnNetto = New Global.System.Data.DataColumn("Netto", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetto)
            Me.columnWerks = New Global.System.Data.DataColumn("Werks", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWerks)
            Me.columnLohnMinuten = New Global.System.Data.DataColumn("LohnMinuten", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLohnMinuten)
            Me.columnEKMulti = New Global.System.Data.DataColumn("EKMulti", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEKMulti)
            Me.columnVKMulti = New Global.System.Data.DataColumn("VKMulti", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVKMulti)
            Me.columnVerarbeit1 = New Global.System.Data.DataColumn("Verarbeit1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVerarbeit1)
            Me.columnVerarbeit2 = New Global.System.Data.DataColumn("Verarbeit2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVerarbeit2)
            Me.columnRabattGr = New Global.System.Data.DataColumn("RabattGr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRabattGr)
            Me.columnHauptWarenGruppe = New Global.System.Data.DataColumn("HauptWarenGruppe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHauptWarenGruppe)
            Me.columnUnterWarenGruppe = New Global.System.Data.DataColumn("UnterWarenGruppe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnterWarenGruppe)
            Me.columnEK = New Global.System.Data.DataColumn("EK", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEK)
            Me.columnVKZuschlag = New Global.System.Data.DataColumn("VKZuschlag", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVKZuschlag)
            Me.columnVKListe = New Global.System.Data.DataColumn("VKListe", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVKListe)
            Me.columnEKFest = New Global.System.Data.DataColumn("EKFest", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEKFest)
            Me.columnVKListeFest = New Global.System.Data.DataColumn("VKListeFest", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVKListeFest)
            Me.columnVKZuschlagFest = New Global.System.Data.DataColumn("VKZuschlagFest", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVKZuschlagFest)
            Me.columnAnlageDatum = New Global.System.Data.DataColumn("AnlageDatum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnlageDatum)
            Me.columnAenderungsDatum = New Global.System.Data.DataColumn("AenderungsDatum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAenderungsDatum)
            Me.columnPreisAenderungsDatum = New Global.System.Data.DataColumn("PreisAenderungsDatum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreisAenderungsDatum)
            Me.columnBewegungsDatum = New Global.System.Data.DataColumn("BewegungsDatum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBewegungsDatum)
            Me.columnTextKz = New Global.System.Data.DataColumn("TextKz", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTextKz)
            Me.columnLangTextSchluessel = New Global.System.Data.DataColumn("LangTextSchluessel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLangTextSchluessel)
            Me.columnAlternativeArtikelNr = New Global.System.Data.DataColumn("AlternativeArtikelNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlternativeArtikelNr)
            Me.columnKatalogSeite = New Global.System.Data.DataColumn("KatalogSeite", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKatalogSeite)
            Me.columnCU = New Global.System.Data.DataColumn("CU", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCU)
            Me.columnCU_Kz = New Global.System.Data.DataColumn("CU_Kz", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCU_Kz)
            Me.columnCU_Gewicht = New Global.System.Data.DataColumn("CU_Gewicht", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCU_Gewicht)
            Me.columnEuroArtikelNr = New Global.System.Data.DataColumn("EuroArtikelNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEuroArtikelNr)
            Me.columnAnbindungsNr = New Global.System.Data.DataColumn("AnbindungsNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnbindungsNr)
            Me.columnKostenArt = New Global.System.Data.DataColumn("KostenArt", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKostenArt)
            Me.columnVerpackungsMenge = New Global.System.Data.DataColumn("VerpackungsMenge", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVerpackungsMenge)
            Me.columnRevKürzel = New Global.System.Data.DataColumn("RevKürzel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRevKürzel)
            Me.columnRevNummer = New Global.System.Data.DataColumn("RevNummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRevNummer)
            Me.columnEigenerTextVorhanden = New Global.System.Data.DataColumn("EigenerTextVorhanden", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEigenerTextVorhanden)
            Me.columnVerkauft = New Global.System.Data.DataColumn("Verkauft", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVerkauft)
            Me.columnSuchWortSatzNummer = New Global.System.Data.DataColumn("SuchWortSatzNummer", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuchWortSatzNummer)
            Me.columnDurchSchnittsPreis = New Global.System.Data.DataColumn("DurchSchnittsPreis", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDurchSchnittsPreis)
            Me.columnKennung = New Global.System.Data.DataColumn("Kennung", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKennung)
            Me.columnLetztEKDatum = New Global.System.Data.DataColumn("LetztEKDatum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetztEKDatum)
            Me.columnMwst = New Global.System.Data.DataColumn("Mwst", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMwst)
            Me.columnBestellen_BeiHkz = New Global.System.Data.DataColumn("Bestellen_BeiHkz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBestellen_BeiHkz)
            Me.columnLohnMinutenManuell = New Global.System.Data.DataColumn("LohnMinutenManuell", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLohnMinutenManuell)
            Me.columnLangTextDisabled = New Global.System.Data.DataColumn("LangTextDisabled", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLangTextDisabled)
            Me.columnLetzterEk = New Global.System.Data.DataColumn("LetzterEk", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetzterEk)
            Me.columnHerstellerNr = New Global.System.Data.DataColumn("HerstellerNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHerstellerNr)
            Me.columnZuschlGr = New Global.System.Data.DataColumn("ZuschlGr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZuschlGr)
            Me.columnLangTextImmerDrucken = New Global.System.Data.DataColumn("LangTextImmerDrucken", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLangTextImmerDrucken)
            Me.columnZeitmarke = New Global.System.Data.DataColumn("Zeitmarke", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZeitmarke)
            Me.columnWurdeVerkauft = New Global.System.Data.DataColumn("WurdeVerkauft", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWurdeVerkauft)
            Me.columnEigeneLohnminuten = New Global.System.Data.DataColumn("EigeneLohnminuten", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEigeneLohnminuten)
            Me.columnLetzterBrutto = New Global.System.Data.DataColumn("LetzterBrutto", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetzterBrutto)
            Me.columnLetzterNetto = New Global.System.Data.DataColumn("LetzterNetto", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetzterNetto)
            Me.columnLetzterWerks = New Global.System.Data.DataColumn("LetzterWerks", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetzterWerks)
            Me.columnLetztePreispflege = New Global.System.Data.DataColumn("LetztePreispflege", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetztePreispflege)
            Me.columnLetzterEKMulti = New Global.System.Data.DataColumn("LetzterEKMulti", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetzterEKMulti)
            Me.columnKostenstelle = New Global.System.Data.DataColumn("Kostenstelle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKostenstelle)
            Me.columnRegieZuschlagsMultiFest = New Global.System.Data.DataColumn("RegieZuschlagsMultiFest", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRegieZuschlagsMultiFest)
            Me.columnAuftragZuschlagsMultiFest = New Global.System.Data.DataColumn("AuftragZuschlagsMultiFest", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAuftragZuschlagsMultiFest)
            Me.columnArtikelMemo = New Global.System.Data.DataColumn("ArtikelMemo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArtikelMemo)
            Me.columnPara35Anteil = New Global.System.Data.DataColumn("Para35Anteil", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPara35Anteil)
            Me.columnGelöscht = New Global.System.Data.DataColumn("Gelöscht", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGelöscht)
            Me.columnLöschDatum = New Global.System.Data.DataColumn("LöschDatum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLöschDatum)
            Me.columnNotiz_anzeigen = New Global.System.Data.DataColumn("Notiz_anzeigen", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotiz_anzeigen)
            Me.columnHauptArtikel = New Global.System.Data.DataColumn("HauptArtikel", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHauptArtikel)
            Me.columneCIATss = New Global.System.Data.DataColumn("eCIATss", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneCIATss)
            Me.columnPraefUrsprung = New Global.System.Data.DataColumn("PraefUrsprung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPraefUrsprung)
            Me.columnHandelUrsprung = New Global.System.Data.DataColumn("HandelUrsprung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHandelUrsprung)
            Me.columnGewicht = New Global.System.Data.DataColumn("Gewicht", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGewicht)
            Me.columnZollNummer = New Global.System.Data.DataColumn("ZollNummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZollNummer)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnNummer}, true))
            Me.columnNummer.AutoIncrement = true
            Me.columnNummer.AutoIncrementSeed = -1
            Me.columnNummer.AutoIncrementStep = -1
            Me.columnNummer.AllowDBNull = false
            Me.columnNummer.ReadOnly = true
            Me.columnNummer.Unique = true
            Me.columnBestellNr.AllowDBNull = false
            Me.columnBestellNr.MaxLength = 15
            Me.columnHKZ.AllowDBNull = false
            Me.columnHKZ.MaxLength = 4
            Me.columnArtikelNummer.MaxLength = 15
            Me.columnText1.MaxLength = 40
            Me.columnText2.MaxLength = 40
            Me.columnText3.MaxLength = 40
            Me.columnPreisPer.DefaultValue = CType(1,Short)
            Me.columnMengenEinheit.MaxLength = 4
            Me.columnMatchCode.MaxLength = 15
            Me.columnBrutto.DefaultValue = CType(0,Double)
            Me.columnNetto.DefaultValue = CType(0,Double)
            Me.columnWerks.DefaultValue = CType(0,Double)
            Me.columnLohnMinuten.DefaultValue = CType(0,Double)
            Me.columnEKMulti.DefaultValue = CType(0,Double)
            Me.columnVKMulti.DefaultValue = CType(0,Double)
            Me.columnVerarbeit1.MaxLength = 1
            Me.columnVerarbeit2.MaxLength = 1
            Me.columnRabattGr.MaxLength = 4
            Me.columnHauptWarenGruppe.MaxLength = 3
            Me.columnUnterWarenGruppe.MaxLength = 10
            Me.columnEK.DefaultValue = CType(0,Double)
            Me.columnVKZuschlag.DefaultValue = CType(0,Double)
            Me.columnVKListe.DefaultValue = CType(0,Double)
            Me.columnEKFest.AllowDBNull = false
            Me.columnEKFest.DefaultValue = CType(false,Boolean)
            Me.columnVKListeFest.AllowDBNull = false
            Me.columnVKListeFest.DefaultValue = CType(false,Boolean)
            Me.columnVKZuschlagFest.AllowDBNull = false
            Me.columnVKZuschlagFest.DefaultValue = CType(false,Boolean)
            Me.columnAnlageDatum.DefaultValue = CType(ArtikelDataTable.columnAnlageDatum_defaultValue,Date)
            Me.columnAenderungsDatum.DefaultValue = CType(ArtikelDataTable.columnAenderungsDatum_defaultValue,Date)
            Me.columnPreisAenderungsDatum.DefaultValue = CType(ArtikelDataTable.columnPreisAenderungsDatum_defaultValue,Date)
            Me.columnBewegungsDatum.DefaultValue = CType(ArtikelDataTable.columnBewegungsDatum_defaultValue,Date)
            Me.columnTextKz.DefaultValue = CType(0,Short)
            Me.columnLangTextSchluessel.MaxLength = 8
            Me.columnAlternativeArtikelNr.MaxLength = 15
            Me.columnKatalogSeite.MaxLength = 6
            Me.columnCU.MaxLength = 1
            Me.columnCU_Kz.DefaultValue = CType(0,Short)
            Me.columnCU_Gewicht.DefaultValue = CType(0,Double)
            Me.columnEuroArtikelNr.MaxLength = 13
            Me.columnAnbindungsNr.MaxLength = 12
            Me.columnKostenArt.DefaultValue = CType(0,Short)
            Me.columnVerpackungsMenge.DefaultValue = CType(1,Short)
            Me.columnRevKürzel.MaxLength = 4
            Me.columnRevNummer.MaxLength = 17
            Me.columnEigenerTextVorhanden.AllowDBNull = false
            Me.columnEigenerTextVorhanden.DefaultValue = CType(false,Boolean)
            Me.columnVerkauft.DefaultValue = CType(0,Double)
            Me.columnSuchWortSatzNummer.DefaultValue = CType(0,Integer)
            Me.columnDurchSchnittsPreis.DefaultValue = CType(0,Double)
            Me.columnKennung.DefaultValue = CType(0,Integer)
            Me.columnLetztEKDatum.DefaultValue = CType(ArtikelDataTable.columnLetztEKDatum_defaultValue,Date)
            Me.columnMwst.DefaultValue = CType("3",String)
            Me.columnMwst.MaxLength = 1
            Me.columnBestellen_BeiHkz.MaxLength = 4
            Me.columnLohnMinutenManuell.AllowDBNull = false
            Me.columnLohnMinutenManuell.DefaultValue = CType(false,Boolean)
            Me.columnLangTextDisabled.AllowDBNull = false
            Me.columnLangTextDisabled.DefaultValue = CType(false,Boolean)
            Me.columnLetzterEk.DefaultValue = CType(0,Double)
            Me.columnHerstellerNr.MaxLength = 80
            Me.columnZuschlGr.MaxLength = 3
            Me.columnLangTextImmerDrucken.AllowDBNull = false
            Me.columnLangTextImmerDrucken.DefaultValue = CType(false,Boolean)
            Me.columnZeitmarke.ReadOnly = true
            Me.columnWurdeVerkauft.AllowDBNull = false
            Me.columnWurdeVerkauft.DefaultValue = CType(false,Boolean)
            Me.columnEigeneLohnminuten.DefaultValue = CType(0,Double)
            Me.columnLetzterBrutto.DefaultValue = CType(0,Double)
            Me.columnLetzterNetto.DefaultValue = CType(0,Double)
            Me.columnLetzterWerks.DefaultValue = CType(0,Double)
            Me.columnLetztePreispflege.DefaultValue = CType(ArtikelDataTable.columnLetztePreispflege_defaultValue,Date)
            Me.columnLetzterEKMulti.DefaultValue = CType(1,Double)
            Me.columnKostenstelle.MaxLength = 10
            Me.columnRegieZuschlagsMultiFest.DefaultValue = CType(0,Double)
            Me.columnAuftragZuschlagsMultiFest.DefaultValue = CType(0,Double)
            Me.columnArtikelMemo.MaxLength = 1073741823
            Me.columnPara35Anteil.DefaultValue = CType(0,Double)
            Me.columnGelöscht.AllowDBNull = false
            Me.columnGelöscht.DefaultValue = CType(false,Boolean)
            Me.columnLöschDatum.DefaultValue = CType(ArtikelDataTable.columnLöschDatum_defaultValue,Date)
            Me.columnNotiz_anzeigen.AllowDBNull = false
            Me.columnNotiz_anzeigen.DefaultValue = CType(false,Boolean)
            Me.columnHauptArtikel.AllowDBNull = false
            Me.columnHauptArtikel.DefaultValue = CType(false,Boolean)
            Me.columneCIATss.MaxLength = 14
            Me.columnPraefUrsprung.MaxLength = 10
            Me.columnHandelUrsprung.MaxLength = 10
            Me.columnGewicht.DefaultValue = CType(0,Double)
            Me.columnZollNummer.MaxLength = 15
            Me.ExtendedProperties.Add("Generator_TablePropName", "_Artikel")
            Me.ExtendedProperties.Add("Generator_UserTableName", "Artikel")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewArtikelRow() As ArtikelRow
            Return CType(Me.NewRow,ArtikelRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ArtikelRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ArtikelRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ArtikelRowChanged(Me, New ArtikelRowChangeEvent(CType(e.Row,ArtikelRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ArtikelRowChanging(Me, New ArtikelRowChangeEvent(CType(e.Row,ArtikelRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ArtikelRowDeleted(Me, New ArtikelRowChangeEvent(CType(e.Row,ArtikelRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ArtikelRowDeleting(Me, New ArtikelRowChangeEvent(CType(e.Row,ArtikelRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveArtikelRow(ByVal row As ArtikelRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As Artikel = New Artikel
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ArtikelDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    Public Class ArtikelRow
        Inherits Global.System.Data.DataRow
        
        Private tableArtikel As ArtikelDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableArtikel = CType(Me.Table,ArtikelDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Nummer() As Integer
            Get
                Return CType(Me(Me.tableArtikel.NummerColumn),Integer)
            End Get
            Set
                Me(Me.tableArtikel.NummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BestellNr() As String
            Get
                Return CType(Me(Me.tableArtikel.BestellNrColumn),String)
            End Get
            Set
                Me(Me.tableArtikel.BestellNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HKZ() As String
            Get
                Return CType(Me(Me.tableArtikel.HKZColumn),String)
            End Get
            Set
                Me(Me.tableArtikel.HKZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ArtikelNummer() As String
            Get
                If Me.IsArtikelNummerNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.ArtikelNummerColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.ArtikelNummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Text1() As String
            Get
                If Me.IsText1Null = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.Text1Column),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.Text1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Text2() As String
            Get
                If Me.IsText2Null = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.Text2Column),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.Text2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Text3() As String
            Get
                If Me.IsText3Null = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.Text3Column),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.Text3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PreisPer() As Short
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.PreisPerColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PreisPer in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.PreisPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MengenEinheit() As String
            Get
                If Me.IsMengenEinheitNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.MengenEinheitColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.MengenEinheitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MatchCode() As String
            Get
                If Me.IsMatchCodeNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.MatchCodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.MatchCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Brutto() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.BruttoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Brutto in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.BruttoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Netto() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.NettoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Netto in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.NettoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Werks() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.WerksColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Werks in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.WerksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LohnMinuten() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.LohnMinutenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LohnMinuten in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.LohnMinutenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EKMulti() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.EKMultiColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EKMulti in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.EKMultiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VKMulti() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.VKMultiColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte VKMulti in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.VKMultiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Verarbeit1() As String
            Get
                If Me.IsVerarbeit1Null = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.Verarbeit1Column),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.Verarbeit1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Verarbeit2() As String
            Get
                If Me.IsVerarbeit2Null = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.Verarbeit2Column),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.Verarbeit2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RabattGr() As String
            Get
                If Me.IsRabattGrNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.RabattGrColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.RabattGrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HauptWarenGruppe() As String
            Get
                If Me.IsHauptWarenGruppeNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.HauptWarenGruppeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.HauptWarenGruppeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UnterWarenGruppe() As String
            Get
                If Me.IsUnterWarenGruppeNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.UnterWarenGruppeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.UnterWarenGruppeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EK() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.EKColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EK in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.EKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VKZuschlag() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.VKZuschlagColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte VKZuschlag in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.VKZuschlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VKListe() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.VKListeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte VKListe in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.VKListeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EKFest() As Boolean
            Get
                Return CType(Me(Me.tableArtikel.EKFestColumn),Boolean)
            End Get
            Set
                Me(Me.tableArtikel.EKFestColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VKListeFest() As Boolean
            Get
                Return CType(Me(Me.tableArtikel.VKListeFestColumn),Boolean)
            End Get
            Set
                Me(Me.tableArtikel.VKListeFestColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VKZuschlagFest() As Boolean
            Get
                Return CType(Me(Me.tableArtikel.VKZuschlagFestColumn),Boolean)
            End Get
            Set
                Me(Me.tableArtikel.VKZuschlagFestColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AnlageDatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.AnlageDatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte AnlageDatum in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.AnlageDatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AenderungsDatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.AenderungsDatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte AenderungsDatum in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.AenderungsDatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PreisAenderungsDatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.PreisAenderungsDatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PreisAenderungsDatum in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.PreisAenderungsDatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BewegungsDatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.BewegungsDatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte BewegungsDatum in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.BewegungsDatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TextKz() As Short
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.TextKzColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte TextKz in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.TextKzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LangTextSchluessel() As String
            Get
                If Me.IsLangTextSchluesselNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.LangTextSchluesselColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.LangTextSchluesselColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AlternativeArtikelNr() As String
            Get
                If Me.IsAlternativeArtikelNrNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.AlternativeArtikelNrColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.AlternativeArtikelNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KatalogSeite() As String
            Get
                If Me.IsKatalogSeiteNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.KatalogSeiteColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.KatalogSeiteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CU() As String
            Get
                If Me.IsCUNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.CUColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.CUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CU_Kz() As Short
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.CU_KzColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte CU_Kz in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.CU_KzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CU_Gewicht() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.CU_GewichtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte CU_Gewicht in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.CU_GewichtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EuroArtikelNr() As String
            Get
                If Me.IsEuroArtikelNrNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.EuroArtikelNrColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.EuroArtikelNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AnbindungsNr() As String
            Get
                If Me.IsAnbindungsNrNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.AnbindungsNrColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.AnbindungsNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KostenArt() As Short
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.KostenArtColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte KostenArt in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.KostenArtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VerpackungsMenge() As Short
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.VerpackungsMengeColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte VerpackungsMenge in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.VerpackungsMengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RevKürzel() As String
            Get
                If Me.IsRevKürzelNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.RevKürzelColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.RevKürzelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RevNummer() As String
            Get
                If Me.IsRevNummerNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.RevNummerColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.RevNummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EigenerTextVorhanden() As Boolean
            Get
                Return CType(Me(Me.tableArtikel.EigenerTextVorhandenColumn),Boolean)
            End Get
            Set
                Me(Me.tableArtikel.EigenerTextVorhandenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Verkauft() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.VerkauftColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Verkauft in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.VerkauftColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SuchWortSatzNummer() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.SuchWortSatzNummerColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte SuchWortSatzNummer in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.SuchWortSatzNummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DurchSchnittsPreis() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.DurchSchnittsPreisColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte DurchSchnittsPreis in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.DurchSchnittsPreisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kennung() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.KennungColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kennung in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.KennungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LetztEKDatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.LetztEKDatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LetztEKDatum in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.LetztEKDatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Mwst() As String
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.MwstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Mwst in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.MwstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Bestellen_BeiHkz() As String
            Get
                If Me.IsBestellen_BeiHkzNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.Bestellen_BeiHkzColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.Bestellen_BeiHkzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LohnMinutenManuell() As Boolean
            Get
                Return CType(Me(Me.tableArtikel.LohnMinutenManuellColumn),Boolean)
            End Get
            Set
                Me(Me.tableArtikel.LohnMinutenManuellColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LangTextDisabled() As Boolean
            Get
                Return CType(Me(Me.tableArtikel.LangTextDisabledColumn),Boolean)
            End Get
            Set
                Me(Me.tableArtikel.LangTextDisabledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LetzterEk() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.LetzterEkColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LetzterEk in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.LetzterEkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HerstellerNr() As String
            Get
                If Me.IsHerstellerNrNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.HerstellerNrColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.HerstellerNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZuschlGr() As String
            Get
                If Me.IsZuschlGrNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.ZuschlGrColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.ZuschlGrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LangTextImmerDrucken() As Boolean
            Get
                Return CType(Me(Me.tableArtikel.LangTextImmerDruckenColumn),Boolean)
            End Get
            Set
                Me(Me.tableArtikel.LangTextImmerDruckenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Zeitmarke() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.ZeitmarkeColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Zeitmarke in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.ZeitmarkeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WurdeVerkauft() As Boolean
            Get
                Return CType(Me(Me.tableArtikel.WurdeVerkauftColumn),Boolean)
            End Get
            Set
                Me(Me.tableArtikel.WurdeVerkauftColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EigeneLohnminuten() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.EigeneLohnminutenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EigeneLohnminuten in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.EigeneLohnminutenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LetzterBrutto() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.LetzterBruttoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LetzterBrutto in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.LetzterBruttoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LetzterNetto() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.LetzterNettoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LetzterNetto in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.LetzterNettoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LetzterWerks() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.LetzterWerksColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LetzterWerks in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.LetzterWerksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LetztePreispflege() As Date
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.LetztePreispflegeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LetztePreispflege in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.LetztePreispflegeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LetzterEKMulti() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.LetzterEKMultiColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LetzterEKMulti in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.LetzterEKMultiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kostenstelle() As String
            Get
                If Me.IsKostenstelleNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.KostenstelleColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.KostenstelleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RegieZuschlagsMultiFest() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.RegieZuschlagsMultiFestColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte RegieZuschlagsMultiFest in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.RegieZuschlagsMultiFestColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AuftragZuschlagsMultiFest() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.AuftragZuschlagsMultiFestColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte AuftragZuschlagsMultiFest in Tabelle Artikel ist DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.AuftragZuschlagsMultiFestColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ArtikelMemo() As String
            Get
                If Me.IsArtikelMemoNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.ArtikelMemoColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.ArtikelMemoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Para35Anteil() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.Para35AnteilColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Para35Anteil in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.Para35AnteilColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Gelöscht() As Boolean
            Get
                Return CType(Me(Me.tableArtikel.GelöschtColumn),Boolean)
            End Get
            Set
                Me(Me.tableArtikel.GelöschtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LöschDatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.LöschDatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LöschDatum in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.LöschDatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Notiz_anzeigen() As Boolean
            Get
                Return CType(Me(Me.tableArtikel.Notiz_anzeigenColumn),Boolean)
            End Get
            Set
                Me(Me.tableArtikel.Notiz_anzeigenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HauptArtikel() As Boolean
            Get
                Return CType(Me(Me.tableArtikel.HauptArtikelColumn),Boolean)
            End Get
            Set
                Me(Me.tableArtikel.HauptArtikelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property eCIATss() As String
            Get
                If Me.IseCIATssNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.eCIATssColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.eCIATssColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PraefUrsprung() As String
            Get
                If Me.IsPraefUrsprungNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.PraefUrsprungColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.PraefUrsprungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HandelUrsprung() As String
            Get
                If Me.IsHandelUrsprungNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.HandelUrsprungColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.HandelUrsprungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Gewicht() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArtikel.GewichtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Gewicht in Tabelle Artikel ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtikel.GewichtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZollNummer() As String
            Get
                If Me.IsZollNummerNull = true Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableArtikel.ZollNummerColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArtikel.ZollNummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsArtikelNummerNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.ArtikelNummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetArtikelNummerNull()
            Me(Me.tableArtikel.ArtikelNummerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsText1Null() As Boolean
            Return Me.IsNull(Me.tableArtikel.Text1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetText1Null()
            Me(Me.tableArtikel.Text1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsText2Null() As Boolean
            Return Me.IsNull(Me.tableArtikel.Text2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetText2Null()
            Me(Me.tableArtikel.Text2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsText3Null() As Boolean
            Return Me.IsNull(Me.tableArtikel.Text3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetText3Null()
            Me(Me.tableArtikel.Text3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPreisPerNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.PreisPerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPreisPerNull()
            Me(Me.tableArtikel.PreisPerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMengenEinheitNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.MengenEinheitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMengenEinheitNull()
            Me(Me.tableArtikel.MengenEinheitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMatchCodeNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.MatchCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMatchCodeNull()
            Me(Me.tableArtikel.MatchCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBruttoNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.BruttoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBruttoNull()
            Me(Me.tableArtikel.BruttoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNettoNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.NettoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNettoNull()
            Me(Me.tableArtikel.NettoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsWerksNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.WerksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetWerksNull()
            Me(Me.tableArtikel.WerksColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLohnMinutenNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.LohnMinutenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLohnMinutenNull()
            Me(Me.tableArtikel.LohnMinutenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEKMultiNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.EKMultiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEKMultiNull()
            Me(Me.tableArtikel.EKMultiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVKMultiNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.VKMultiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVKMultiNull()
            Me(Me.tableArtikel.VKMultiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVerarbeit1Null() As Boolean
            Return Me.IsNull(Me.tableArtikel.Verarbeit1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVerarbeit1Null()
            Me(Me.tableArtikel.Verarbeit1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVerarbeit2Null() As Boolean
            Return Me.IsNull(Me.tableArtikel.Verarbeit2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVerarbeit2Null()
            Me(Me.tableArtikel.Verarbeit2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRabattGrNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.RabattGrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRabattGrNull()
            Me(Me.tableArtikel.RabattGrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHauptWarenGruppeNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.HauptWarenGruppeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHauptWarenGruppeNull()
            Me(Me.tableArtikel.HauptWarenGruppeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUnterWarenGruppeNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.UnterWarenGruppeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUnterWarenGruppeNull()
            Me(Me.tableArtikel.UnterWarenGruppeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEKNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.EKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEKNull()
            Me(Me.tableArtikel.EKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVKZuschlagNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.VKZuschlagColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVKZuschlagNull()
            Me(Me.tableArtikel.VKZuschlagColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVKListeNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.VKListeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVKListeNull()
            Me(Me.tableArtikel.VKListeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAnlageDatumNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.AnlageDatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAnlageDatumNull()
            Me(Me.tableArtikel.AnlageDatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAenderungsDatumNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.AenderungsDatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAenderungsDatumNull()
            Me(Me.tableArtikel.AenderungsDatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPreisAenderungsDatumNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.PreisAenderungsDatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPreisAenderungsDatumNull()
            Me(Me.tableArtikel.PreisAenderungsDatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBewegungsDatumNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.BewegungsDatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBewegungsDatumNull()
            Me(Me.tableArtikel.BewegungsDatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTextKzNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.TextKzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTextKzNull()
            Me(Me.tableArtikel.TextKzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLangTextSchluesselNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.LangTextSchluesselColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLangTextSchluesselNull()
            Me(Me.tableArtikel.LangTextSchluesselColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAlternativeArtikelNrNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.AlternativeArtikelNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAlternativeArtikelNrNull()
            Me(Me.tableArtikel.AlternativeArtikelNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsKatalogSeiteNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.KatalogSeiteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetKatalogSeiteNull()
            Me(Me.tableArtikel.KatalogSeiteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCUNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.CUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCUNull()
            Me(Me.tableArtikel.CUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCU_KzNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.CU_KzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCU_KzNull()
            Me(Me.tableArtikel.CU_KzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCU_GewichtNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.CU_GewichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCU_GewichtNull()
            Me(Me.tableArtikel.CU_GewichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEuroArtikelNrNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.EuroArtikelNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEuroArtikelNrNull()
            Me(Me.tableArtikel.EuroArtikelNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAnbindungsNrNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.AnbindungsNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAnbindungsNrNull()
            Me(Me.tableArtikel.AnbindungsNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsKostenArtNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.KostenArtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetKostenArtNull()
            Me(Me.tableArtikel.KostenArtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVerpackungsMengeNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.VerpackungsMengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVerpackungsMengeNull()
            Me(Me.tableArtikel.VerpackungsMengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRevKürzelNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.RevKürzelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRevKürzelNull()
            Me(Me.tableArtikel.RevKürzelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRevNummerNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.RevNummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRevNummerNull()
            Me(Me.tableArtikel.RevNummerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVerkauftNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.VerkauftColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVerkauftNull()
            Me(Me.tableArtikel.VerkauftColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSuchWortSatzNummerNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.SuchWortSatzNummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSuchWortSatzNummerNull()
            Me(Me.tableArtikel.SuchWortSatzNummerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDurchSchnittsPreisNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.DurchSchnittsPreisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDurchSchnittsPreisNull()
            Me(Me.tableArtikel.DurchSchnittsPreisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsKennungNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.KennungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetKennungNull()
            Me(Me.tableArtikel.KennungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLetztEKDatumNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.LetztEKDatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLetztEKDatumNull()
            Me(Me.tableArtikel.LetztEKDatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMwstNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.MwstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMwstNull()
            Me(Me.tableArtikel.MwstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBestellen_BeiHkzNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.Bestellen_BeiHkzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBestellen_BeiHkzNull()
            Me(Me.tableArtikel.Bestellen_BeiHkzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLetzterEkNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.LetzterEkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLetzterEkNull()
            Me(Me.tableArtikel.LetzterEkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHerstellerNrNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.HerstellerNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHerstellerNrNull()
            Me(Me.tableArtikel.HerstellerNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsZuschlGrNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.ZuschlGrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetZuschlGrNull()
            Me(Me.tableArtikel.ZuschlGrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsZeitmarkeNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.ZeitmarkeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetZeitmarkeNull()
            Me(Me.tableArtikel.ZeitmarkeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEigeneLohnminutenNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.EigeneLohnminutenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEigeneLohnminutenNull()
            Me(Me.tableArtikel.EigeneLohnminutenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLetzterBruttoNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.LetzterBruttoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLetzterBruttoNull()
            Me(Me.tableArtikel.LetzterBruttoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLetzterNettoNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.LetzterNettoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLetzterNettoNull()
            Me(Me.tableArtikel.LetzterNettoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLetzterWerksNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.LetzterWerksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLetzterWerksNull()
            Me(Me.tableArtikel.LetzterWerksColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLetztePreispflegeNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.LetztePreispflegeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLetztePreispflegeNull()
            Me(Me.tableArtikel.LetztePreispflegeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLetzterEKMultiNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.LetzterEKMultiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLetzterEKMultiNull()
            Me(Me.tableArtikel.LetzterEKMultiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsKostenstelleNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.KostenstelleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetKostenstelleNull()
            Me(Me.tableArtikel.KostenstelleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRegieZuschlagsMultiFestNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.RegieZuschlagsMultiFestColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRegieZuschlagsMultiFestNull()
            Me(Me.tableArtikel.RegieZuschlagsMultiFestColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAuftragZuschlagsMultiFestNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.AuftragZuschlagsMultiFestColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAuftragZuschlagsMultiFestNull()
            Me(Me.tableArtikel.AuftragZuschlagsMultiFestColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsArtikelMemoNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.ArtikelMemoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetArtikelMemoNull()
            Me(Me.tableArtikel.ArtikelMemoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPara35AnteilNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.Para35AnteilColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPara35AnteilNull()
            Me(Me.tableArtikel.Para35AnteilColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLöschDatumNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.LöschDatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLöschDatumNull()
            Me(Me.tableArtikel.LöschDatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IseCIATssNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.eCIATssColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SeteCIATssNull()
            Me(Me.tableArtikel.eCIATssColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPraefUrsprungNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.PraefUrsprungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPraefUrsprungNull()
            Me(Me.tableArtikel.PraefUrsprungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHandelUrsprungNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.HandelUrsprungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHandelUrsprungNull()
            Me(Me.tableArtikel.HandelUrsprungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGewichtNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.GewichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGewichtNull()
            Me(Me.tableArtikel.GewichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsZollNummerNull() As Boolean
            Return Me.IsNull(Me.tableArtikel.ZollNummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetZollNummerNull()
            Me(Me.tableArtikel.ZollNummerColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class ArtikelRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ArtikelRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As ArtikelRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As ArtikelRow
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
