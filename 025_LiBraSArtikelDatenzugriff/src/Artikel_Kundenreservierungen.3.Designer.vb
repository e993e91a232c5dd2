Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class Artikel_Kundenreservierungen
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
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
        Private Sub InitClass()
            Me.columnVorgangNr = New Global.System.Data.DataColumn("VorgangNr", GetType(String), CType(Nothing,String), Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVorgangNr)
            Me.columnLfdNr = New Global.System.Data.DataColumn("LfdNr", GetType(Short), CType(Nothing,String), Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLfdNr)
            Me.columnArtikelIdent = New Global.System.Data.DataColumn("ArtikelIdent", GetType(Integer), CType(Nothing,String), Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArtikelIdent)
            Me.columnMengeBestellt = New Global.System.Data.DataColumn("MengeBestellt", GetType(Double), CType(Nothing,String), Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMengeBestellt)
            Me.columnMengeZugewiesen = New Global.System.Data.DataColumn("MengeZugewiesen", GetType(Double), CType(Nothing,String), Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMengeZugewiesen)
            Me.columnBest_VorgangNr = New Global.System.Data.DataColumn("Best_VorgangNr", GetType(Integer), CType(Nothing,String), Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBest_VorgangNr)
            Me.columnBest_WE_VorgangNr = New Global.System.Data.DataColumn("Best_WE_VorgangNr", GetType(Integer), CType(Nothing,String), Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBest_WE_VorgangNr)
            Me.columnBest_LfdNr = New Global.System.Data.DataColumn("Best_LfdNr", GetType(Short), CType(Nothing,String), Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBest_LfdNr)
            Me.columnVK = New Global.System.Data.DataColumn("VK", GetType(Double), CType(Nothing,String), Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVK)
            Me.columnvormerken = New Global.System.Data.DataColumn("vormerken", GetType(Boolean), CType(Nothing,String), Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvormerken)
            Me.columnVerlagBest = New Global.System.Data.DataColumn("VerlagBest", GetType(Boolean), CType(Nothing,String), Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVerlagBest)
            Me.columnBestAbt_Bemerkung = New Global.System.Data.DataColumn("BestAbt_Bemerkung", GetType(String), CType(Nothing,String), Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBestAbt_Bemerkung)
            Me.columnMengeAusLagerGebucht = New Global.System.Data.DataColumn("MengeAusLagerGebucht", GetType(Double), CType(Nothing,String), Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMengeAusLagerGebucht)
            Me.columnLagerBuchungsDatum = New Global.System.Data.DataColumn("LagerBuchungsDatum", GetType(Date), CType(Nothing,String), Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLagerBuchungsDatum)
            Me.columnBemerkung = New Global.System.Data.DataColumn("Bemerkung", GetType(String), CType(Nothing,String), Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBemerkung)
            Me.columnMengeUrsprünglichBestellt = New Global.System.Data.DataColumn("MengeUrsprünglichBestellt", GetType(Double), CType(Nothing,String), Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMengeUrsprünglichBestellt)
            Me.columnZugewiesenDatum = New Global.System.Data.DataColumn("ZugewiesenDatum", GetType(Date), CType(Nothing,String), Global.System.Data.MappingType.Element)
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
            Dim ds As Artikel_Kundenreservierungen = New Artikel_Kundenreservierungen()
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Artikel_KundenReservierung_DetailInfoDataTable
        Inherits Global.System.Data.TypedTableBase(Of Artikel_KundenReservierung_DetailInfoRow)
        
        Private columnVorgangNr As Global.System.Data.DataColumn
        
        Private columnLfdNr As Global.System.Data.DataColumn
        
        Private columnReservierungInfo As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Artikel_KundenReservierung_DetailInfo"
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
        Public ReadOnly Property ReservierungInfoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReservierungInfo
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Artikel_KundenReservierung_DetailInfoRow
            Get
                Return CType(Me.Rows(index),Artikel_KundenReservierung_DetailInfoRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Artikel_KundenReservierung_DetailInfoRowChanging As Artikel_KundenReservierung_DetailInfoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Artikel_KundenReservierung_DetailInfoRowChanged As Artikel_KundenReservierung_DetailInfoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Artikel_KundenReservierung_DetailInfoRowDeleting As Artikel_KundenReservierung_DetailInfoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Artikel_KundenReservierung_DetailInfoRowDeleted As Artikel_KundenReservierung_DetailInfoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddArtikel_KundenReservierung_DetailInfoRow(ByVal row As Artikel_KundenReservierung_DetailInfoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddArtikel_KundenReservierung_DetailInfoRow(ByVal VorgangNr As String, ByVal LfdNr As Integer, ByVal ReservierungInfo As String) As Artikel_KundenReservierung_DetailInfoRow
            Dim rowArtikel_KundenReservierung_DetailInfoRow As Artikel_KundenReservierung_DetailInfoRow = CType(Me.NewRow,Artikel_KundenReservierung_DetailInfoRow)
            Dim columnValuesArray() As Object = New Object() {VorgangNr, LfdNr, ReservierungInfo}
            rowArtikel_KundenReservierung_DetailInfoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowArtikel_KundenReservierung_DetailInfoRow)
            Return rowArtikel_KundenReservierung_DetailInfoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByVorgangNrLfdNr(ByVal VorgangNr As String, ByVal LfdNr As Integer) As Artikel_KundenReservierung_DetailInfoRow
            Return CType(Me.Rows.Find(New Object() {VorgangNr, LfdNr}),Artikel_KundenReservierung_DetailInfoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Artikel_KundenReservierung_DetailInfoDataTable = CType(MyBase.Clone,Artikel_KundenReservierung_DetailInfoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Artikel_KundenReservierung_DetailInfoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnVorgangNr = MyBase.Columns("VorgangNr")
            Me.columnLfdNr = MyBase.Columns("LfdNr")
            Me.columnReservierungInfo = MyBase.Columns("ReservierungInfo")
        End Sub
        
    End Class
    
End Class
