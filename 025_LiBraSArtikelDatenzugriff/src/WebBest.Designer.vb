Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class WebBest
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WebBest_AdresseDataTable
        Inherits Global.System.Data.TypedTableBase(Of WebBest_AdresseRow)
        
        Private columnKopfID As Global.System.Data.DataColumn
        
        Private columnArt As Global.System.Data.DataColumn
        
        Private columnQuell_KundenNr As Global.System.Data.DataColumn
        
        Private columnAnrede As Global.System.Data.DataColumn
        
        Private columnAnrede_Titel As Global.System.Data.DataColumn
        
        Private columnSuchName As Global.System.Data.DataColumn
        
        Private columnName1 As Global.System.Data.DataColumn
        
        Private columnName2 As Global.System.Data.DataColumn
        
        Private columnStrasse As Global.System.Data.DataColumn
        
        Private columnLand As Global.System.Data.DataColumn
        
        Private columnPLZ As Global.System.Data.DataColumn
        
        Private columnOrt As Global.System.Data.DataColumn
        
        Private columnTelefon As Global.System.Data.DataColumn
        
        Private columnFax As Global.System.Data.DataColumn
        
        Private columneMail As Global.System.Data.DataColumn
        
        Private columnHandy As Global.System.Data.DataColumn
        
        Private columnAdrGruppeZugeordnet As Global.System.Data.DataColumn
        
        Private columnAdrNummerZugeordnet As Global.System.Data.DataColumn
        
        Private columnKostenstelle As Global.System.Data.DataColumn
        
        Private columnPostfach As Global.System.Data.DataColumn
        
        Private columnPackstationNr As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebBest_AdresseRowChanging As WebBest_AdresseRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebBest_AdresseRowChanged As WebBest_AdresseRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebBest_AdresseRowDeleting As WebBest_AdresseRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebBest_AdresseRowDeleted As WebBest_AdresseRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddWebBest_AdresseRow(ByVal row As WebBest_AdresseRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddWebBest_AdresseRow(ByVal parentWebBest_KopfRowByFK_WebBest_Kopf_WebBest_Adresse As WebBest_KopfRow, ByVal Art As Byte, ByVal Quell_KundenNr As String, ByVal Anrede As String, ByVal Anrede_Titel As String, ByVal SuchName As String, ByVal Name1 As String, ByVal Name2 As String, ByVal Strasse As String, ByVal Land As String, ByVal PLZ As String, ByVal Ort As String, ByVal Telefon As String, ByVal Fax As String, ByVal eMail As String, ByVal Handy As String, ByVal AdrGruppeZugeordnet As Byte, ByVal AdrNummerZugeordnet As Integer, ByVal Kostenstelle As String, ByVal Postfach As String, ByVal PackstationNr As String) As WebBest_AdresseRow
            Dim rowWebBest_AdresseRow As WebBest_AdresseRow = CType(Me.NewRow,WebBest_AdresseRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Art, Quell_KundenNr, Anrede, Anrede_Titel, SuchName, Name1, Name2, Strasse, Land, PLZ, Ort, Telefon, Fax, eMail, Handy, AdrGruppeZugeordnet, AdrNummerZugeordnet, Kostenstelle, Postfach, PackstationNr}
            If (Not (parentWebBest_KopfRowByFK_WebBest_Kopf_WebBest_Adresse) Is Nothing) Then
                columnValuesArray(0) = parentWebBest_KopfRowByFK_WebBest_Kopf_WebBest_Adresse(0)
            End If
            rowWebBest_AdresseRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowWebBest_AdresseRow)
            Return rowWebBest_AdresseRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByKopfIDArt(ByVal KopfID As Integer, ByVal Art As Byte) As WebBest_AdresseRow
            Return CType(Me.Rows.Find(New Object() {KopfID, Art}),WebBest_AdresseRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As WebBest_AdresseDataTable = CType(MyBase.Clone,WebBest_AdresseDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New WebBest_AdresseDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnKopfID = MyBase.Columns("KopfID")
            Me.columnArt = MyBase.Columns("Art")
            Me.columnQuell_KundenNr = MyBase.Columns("Quell_KundenNr")
            Me.columnAnrede = MyBase.Columns("Anrede")
            Me.columnAnrede_Titel = MyBase.Columns("Anrede_Titel")
            Me.columnSuchName = MyBase.Columns("SuchName")
            Me.columnName1 = MyBase.Columns("Name1")
            Me.columnName2 = MyBase.Columns("Name2")
            Me.columnStrasse = MyBase.Columns("Strasse")
            Me.columnLand = MyBase.Columns("Land")
            Me.columnPLZ = MyBase.Columns("PLZ")
            Me.columnOrt = MyBase.Columns("Ort")
            Me.columnTelefon = MyBase.Columns("Telefon")
            Me.columnFax = MyBase.Columns("Fax")
            Me.columneMail = MyBase.Columns("eMail")
            Me.columnHandy = MyBase.Columns("Handy")
            Me.columnAdrGruppeZugeordnet = MyBase.Columns("AdrGruppeZugeordnet")
            Me.columnAdrNummerZugeordnet = MyBase.Columns("AdrNummerZugeordnet")
            Me.columnKostenstelle = MyBase.Columns("Kostenstelle")
            Me.columnPostfach = MyBase.Columns("Postfach")
            Me.columnPackstationNr = MyBase.Columns("PackstationNr")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnKopfID = New Global.System.Data.DataColumn("KopfID", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKopfID)
            Me.columnArt = New Global.System.Data.DataColumn("Art", GetType(Global.System.Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArt)
            Me.columnQuell_KundenNr = New Global.System.Data.DataColumn("Quell_KundenNr", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuell_KundenNr)
            Me.columnAnrede = New Global.System.Data.DataColumn("Anrede", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnrede)
            Me.columnAnrede_Titel = New Global.System.Data.DataColumn("Anrede_Titel", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnrede_Titel)
            Me.columnSuchName = New Global.System.Data.DataColumn("SuchName", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuchName)
            Me.columnName1 = New Global.System.Data.DataColumn("Name1", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName1)
            Me.columnName2 = New Global.System.Data.DataColumn("Name2", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName2)
            Me.columnStrasse = New Global.System.Data.DataColumn("Strasse", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStrasse)
            Me.columnLand = New Global.System.Data.DataColumn("Land", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLand)
            Me.columnPLZ = New Global.System.Data.DataColumn("PLZ", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLZ)
            Me.columnOrt = New Global.System.Data.DataColumn("Ort", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrt)
            Me.columnTelefon = New Global.System.Data.DataColumn("Telefon", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTelefon)
            Me.columnFax = New Global.System.Data.DataColumn("Fax", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax)
            Me.columneMail = New Global.System.Data.DataColumn("eMail", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneMail)
            Me.columnHandy = New Global.System.Data.DataColumn("Handy", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHandy)
            Me.columnAdrGruppeZugeordnet = New Global.System.Data.DataColumn("AdrGruppeZugeordnet", GetType(Global.System.Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdrGruppeZugeordnet)
            Me.columnAdrNummerZugeordnet = New Global.System.Data.DataColumn("AdrNummerZugeordnet", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdrNummerZugeordnet)
            Me.columnKostenstelle = New Global.System.Data.DataColumn("Kostenstelle", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKostenstelle)
            Me.columnPostfach = New Global.System.Data.DataColumn("Postfach", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostfach)
            Me.columnPackstationNr = New Global.System.Data.DataColumn("PackstationNr", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPackstationNr)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnKopfID, Me.columnArt}, true))
            Me.columnKopfID.AllowDBNull = false
            Me.columnArt.AllowDBNull = false
            Me.columnQuell_KundenNr.MaxLength = 20
            Me.columnAnrede.MaxLength = 30
            Me.columnAnrede_Titel.MaxLength = 40
            Me.columnSuchName.MaxLength = 40
            Me.columnName1.MaxLength = 40
            Me.columnName2.MaxLength = 40
            Me.columnStrasse.MaxLength = 40
            Me.columnLand.MaxLength = 3
            Me.columnPLZ.MaxLength = 8
            Me.columnOrt.MaxLength = 40
            Me.columnTelefon.MaxLength = 30
            Me.columnFax.MaxLength = 30
            Me.columneMail.MaxLength = 80
            Me.columnHandy.MaxLength = 20
            Me.columnKostenstelle.MaxLength = 20
            Me.columnPostfach.MaxLength = 20
            Me.columnPackstationNr.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewWebBest_AdresseRow() As WebBest_AdresseRow
            Return CType(Me.NewRow,WebBest_AdresseRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WebBest_AdresseRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WebBest_AdresseRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.WebBest_AdresseRowChangedEvent) Is Nothing) Then
                RaiseEvent WebBest_AdresseRowChanged(Me, New WebBest_AdresseRowChangeEvent(CType(e.Row,WebBest_AdresseRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.WebBest_AdresseRowChangingEvent) Is Nothing) Then
                RaiseEvent WebBest_AdresseRowChanging(Me, New WebBest_AdresseRowChangeEvent(CType(e.Row,WebBest_AdresseRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.WebBest_AdresseRowDeletedEvent) Is Nothing) Then
                RaiseEvent WebBest_AdresseRowDeleted(Me, New WebBest_AdresseRowChangeEvent(CType(e.Row,WebBest_AdresseRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.WebBest_AdresseRowDeletingEvent) Is Nothing) Then
                RaiseEvent WebBest_AdresseRowDeleting(Me, New WebBest_AdresseRowChangeEvent(CType(e.Row,WebBest_AdresseRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveWebBest_AdresseRow(ByVal row As WebBest_AdresseRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As WebBest = New WebBest()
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
            attribute2.FixedValue = "WebBest_AdresseDataTable"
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
    Partial Public Class WebBest_KopfDataTable
        Inherits Global.System.Data.TypedTableBase(Of WebBest_KopfRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnQuelle As Global.System.Data.DataColumn
        
        Private columnQuell_BestellungNr As Global.System.Data.DataColumn
        
        Private columnImportiertAm As Global.System.Data.DataColumn
        
        Private columnBestelldatum As Global.System.Data.DataColumn
        
        Private columnWeiterverarbeitetAm As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "WebBest_Kopf"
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
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property QuelleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuelle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Quell_BestellungNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuell_BestellungNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ImportiertAmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImportiertAm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BestelldatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBestelldatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property WeiterverarbeitetAmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWeiterverarbeitetAm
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As WebBest_KopfRow
            Get
                Return CType(Me.Rows(index),WebBest_KopfRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebBest_KopfRowChanging As WebBest_KopfRowChangeEventHandler
        
    End Class
    
End Class
