Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Artikel_Kundenreservierungen"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class Artikel_Kundenreservierungen
    Inherits Global.System.Data.DataSet
    
    Private tableArtikel_KundenReservierung As Artikel_KundenReservierungDataTable
    
    Private tableArtikel_KundenReservierung_Details As Artikel_KundenReservierung_DetailsDataTable
    
    Private tableArtikel_KundenReservierung_DetailInfo As Artikel_KundenReservierung_DetailInfoDataTable
    
    Private tableArtikel_KundenReservierung_Notizen As Artikel_KundenReservierung_NotizenDataTable
    
    Private tableArtikel_KundenReservierung_WE As Artikel_KundenReservierung_WEDataTable
    
    Private tableArtikel_KundenReservierung_Details_Bundle As Artikel_KundenReservierung_Details_BundleDataTable
    
    Private relationFK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details As Global.System.Data.DataRelation
    
    Private relationFK_Artikel_KundenReservierung_Notizen_Artikel_KundenReservierung As Global.System.Data.DataRelation
    
    Private relationFK_Artikel_KundenReservierung_Details_Artikel_KundenReservierung_WE As Global.System.Data.DataRelation
    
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
            If (Not (ds.Tables("Artikel_KundenReservierung_DetailInfo")) Is Nothing) Then
                MyBase.Tables.Add(New Artikel_KundenReservierung_DetailInfoDataTable(ds.Tables("Artikel_KundenReservierung_DetailInfo")))
            End If
            If (Not (ds.Tables("Artikel_KundenReservierung_Notizen")) Is Nothing) Then
                MyBase.Tables.Add(New Artikel_KundenReservierung_NotizenDataTable(ds.Tables("Artikel_KundenReservierung_Notizen")))
            End If
            If (Not (ds.Tables("Artikel_KundenReservierung_WE")) Is Nothing) Then
                MyBase.Tables.Add(New Artikel_KundenReservierung_WEDataTable(ds.Tables("Artikel_KundenReservierung_WE")))
            End If
            If (Not (ds.Tables("Artikel_KundenReservierung_Details_Bundle")) Is Nothing) Then
                MyBase.Tables.Add(New Artikel_KundenReservierung_Details_BundleDataTable(ds.Tables("Artikel_KundenReservierung_Details_Bundle")))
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
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Artikel_KundenReservierung_DetailInfo() As Artikel_KundenReservierung_DetailInfoDataTable
        Get
            Return Me.tableArtikel_KundenReservierung_DetailInfo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Artikel_KundenReservierung_Notizen() As Artikel_KundenReservierung_NotizenDataTable
        Get
            Return Me.tableArtikel_KundenReservierung_Notizen
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Artikel_KundenReservierung_WE() As Artikel_KundenReservierung_WEDataTable
        Get
            Return Me.tableArtikel_KundenReservierung_WE
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Artikel_KundenReservierung_Details_Bundle() As Artikel_KundenReservierung_Details_BundleDataTable
        Get
            Return Me.tableArtikel_KundenReservierung_Details_Bundle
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
        Dim cln As Artikel_Kundenreservierungen = CType(MyBase.Clone,Artikel_Kundenreservierungen)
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
            If (Not (ds.Tables("Artikel_KundenReservierung_DetailInfo")) Is Nothing) Then
                MyBase.Tables.Add(New Artikel_KundenReservierung_DetailInfoDataTable(ds.Tables("Artikel_KundenReservierung_DetailInfo")))
            End If
            If (Not (ds.Tables("Artikel_KundenReservierung_Notizen")) Is Nothing) Then
                MyBase.Tables.Add(New Artikel_KundenReservierung_NotizenDataTable(ds.Tables("Artikel_KundenReservierung_Notizen")))
            End If
            If (Not (ds.Tables("Artikel_KundenReservierung_WE")) Is Nothing) Then
                MyBase.Tables.Add(New Artikel_KundenReservierung_WEDataTable(ds.Tables("Artikel_KundenReservierung_WE")))
            End If
            If (Not (ds.Tables("Artikel_KundenReservierung_Details_Bundle")) Is Nothing) Then
                MyBase.Tables.Add(New Artikel_KundenReservierung_Details_BundleDataTable(ds.Tables("Artikel_KundenReservierung_Details_Bundle")))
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
        Me.tableArtikel_KundenReservierung_DetailInfo = CType(MyBase.Tables("Artikel_KundenReservierung_DetailInfo"),Artikel_KundenReservierung_DetailInfoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableArtikel_KundenReservierung_DetailInfo) Is Nothing) Then
                Me.tableArtikel_KundenReservierung_DetailInfo.InitVars
            End If
        End If
        Me.tableArtikel_KundenReservierung_Notizen = CType(MyBase.Tables("Artikel_KundenReservierung_Notizen"),Artikel_KundenReservierung_NotizenDataTable)
        If (initTable = true) Then
            If (Not (Me.tableArtikel_KundenReservierung_Notizen) Is Nothing) Then
                Me.tableArtikel_KundenReservierung_Notizen.InitVars
            End If
        End If
        Me.tableArtikel_KundenReservierung_WE = CType(MyBase.Tables("Artikel_KundenReservierung_WE"),Artikel_KundenReservierung_WEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableArtikel_KundenReservierung_WE) Is Nothing) Then
                Me.tableArtikel_KundenReservierung_WE.InitVars
            End If
        End If
        Me.tableArtikel_KundenReservierung_Details_Bundle = CType(MyBase.Tables("Artikel_KundenReservierung_Details_Bundle"),Artikel_KundenReservierung_Details_BundleDataTable)
        If (initTable = true) Then
            If (Not (Me.tableArtikel_KundenReservierung_Details_Bundle) Is Nothing) Then
                Me.tableArtikel_KundenReservierung_Details_Bundle.InitVars
            End If
        End If
        Me.relationFK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details = Me.Relations("FK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details")
        Me.relationFK_Artikel_KundenReservierung_Notizen_Artikel_KundenReservierung = Me.Relations("FK_Artikel_KundenReservierung_Notizen_Artikel_KundenReservierung")
        Me.relationFK_Artikel_KundenReservierung_Details_Artikel_KundenReservierung_WE = Me.Relations("FK_Artikel_KundenReservierung_Details_Artikel_KundenReservierung_WE")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "Artikel_Kundenreservierungen"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Artikel_Kundenreservierungen.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableArtikel_KundenReservierung = New Artikel_KundenReservierungDataTable()
        MyBase.Tables.Add(Me.tableArtikel_KundenReservierung)
        Me.tableArtikel_KundenReservierung_Details = New Artikel_KundenReservierung_DetailsDataTable()
        MyBase.Tables.Add(Me.tableArtikel_KundenReservierung_Details)
        Me.tableArtikel_KundenReservierung_DetailInfo = New Artikel_KundenReservierung_DetailInfoDataTable()
        MyBase.Tables.Add(Me.tableArtikel_KundenReservierung_DetailInfo)
        Me.tableArtikel_KundenReservierung_Notizen = New Artikel_KundenReservierung_NotizenDataTable()
        MyBase.Tables.Add(Me.tableArtikel_KundenReservierung_Notizen)
        Me.tableArtikel_KundenReservierung_WE = New Artikel_KundenReservierung_WEDataTable()
        MyBase.Tables.Add(Me.tableArtikel_KundenReservierung_WE)
        Me.tableArtikel_KundenReservierung_Details_Bundle = New Artikel_KundenReservierung_Details_BundleDataTable()
        MyBase.Tables.Add(Me.tableArtikel_KundenReservierung_Details_Bundle)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details", New Global.System.Data.DataColumn() {Me.tableArtikel_KundenReservierung.VorgangNrColumn}, New Global.System.Data.DataColumn() {Me.tableArtikel_KundenReservierung_Details.VorgangNrColumn})
        Me.tableArtikel_KundenReservierung_Details.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Artikel_KundenReservierung_Notizen_Artikel_KundenReservierung", New Global.System.Data.DataColumn() {Me.tableArtikel_KundenReservierung.VorgangNrColumn}, New Global.System.Data.DataColumn() {Me.tableArtikel_KundenReservierung_Notizen.VorgangNrColumn})
        Me.tableArtikel_KundenReservierung_Notizen.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Artikel_KundenReservierung_Details_Artikel_KundenReservierung_WE", New Global.System.Data.DataColumn() {Me.tableArtikel_KundenReservierung_Details.VorgangNrColumn, Me.tableArtikel_KundenReservierung_Details.LfdNrColumn}, New Global.System.Data.DataColumn() {Me.tableArtikel_KundenReservierung_WE.VorgangNrColumn, Me.tableArtikel_KundenReservierung_WE.LfdNrColumn})
        Me.tableArtikel_KundenReservierung_WE.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationFK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details = New Global.System.Data.DataRelation("FK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details", New Global.System.Data.DataColumn() {Me.tableArtikel_KundenReservierung.VorgangNrColumn}, New Global.System.Data.DataColumn() {Me.tableArtikel_KundenReservierung_Details.VorgangNrColumn}, false)
        Me.Relations.Add(Me.relationFK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details)
        Me.relationFK_Artikel_KundenReservierung_Notizen_Artikel_KundenReservierung = New Global.System.Data.DataRelation("FK_Artikel_KundenReservierung_Notizen_Artikel_KundenReservierung", New Global.System.Data.DataColumn() {Me.tableArtikel_KundenReservierung.VorgangNrColumn}, New Global.System.Data.DataColumn() {Me.tableArtikel_KundenReservierung_Notizen.VorgangNrColumn}, false)
        Me.Relations.Add(Me.relationFK_Artikel_KundenReservierung_Notizen_Artikel_KundenReservierung)
        Me.relationFK_Artikel_KundenReservierung_Details_Artikel_KundenReservierung_WE = New Global.System.Data.DataRelation("FK_Artikel_KundenReservierung_Details_Artikel_KundenReservierung_WE", New Global.System.Data.DataColumn() {Me.tableArtikel_KundenReservierung_Details.VorgangNrColumn, Me.tableArtikel_KundenReservierung_Details.LfdNrColumn}, New Global.System.Data.DataColumn() {Me.tableArtikel_KundenReservierung_WE.VorgangNrColumn, Me.tableArtikel_KundenReservierung_WE.LfdNrColumn}, false)
        Me.Relations.Add(Me.relationFK_Artikel_KundenReservierung_Details_Artikel_KundenReservierung_WE)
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
    Private Function ShouldSerializeArtikel_KundenReservierung_DetailInfo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeArtikel_KundenReservierung_Notizen() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeArtikel_KundenReservierung_WE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeArtikel_KundenReservierung_Details_Bundle() As Boolean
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
        Dim ds As Artikel_Kundenreservierungen = New Artikel_Kundenreservierungen()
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
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Artikel_KundenReservierungRowChanging As Artikel_KundenReservierungRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Artikel_KundenReservierungRowChanged As Artikel_KundenReservierungRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Artikel_KundenReservierungRowDeleting As Artikel_KundenReservierungRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Artikel_KundenReservierungRowDeleted As Artikel_KundenReservierungRowChangeEventHandler
        
    End Class
    
End Class
