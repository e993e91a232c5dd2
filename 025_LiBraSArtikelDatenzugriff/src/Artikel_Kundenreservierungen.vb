' Holds two typed tables for customer reservations: a header table and a details table whose rows
' are keyed by VorgangNr plus LfdNr and take VorgangNr from a header row. The details table wraps
' a plain DataTable with typed column accessors and typed add, find and remove of rows. Its column
' fields are bound by InitVars after deserialization and after Clone, and each accessor returns
' those fields. The header table's schema provider adds the DataSet schema to an XmlSchemaSet only
' when no byte-identical copy is already there. Option Compare Text makes the string comparisons
' in this file, such as the Namespace and Locale checks, case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class Artikel_Kundenreservierungen
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Artikel_KundenReservierungDataTable
        Inherits Global.System.Data.TypedTableBase(Of Artikel_KundenReservierungRow)
        
        ''' <summary>
        ''' Rows.Remove works like Delete followed by AcceptChanges, so the row leaves the
        ''' collection at once and no pending deletion is left for a later database update; use the
        ''' row's Delete method when the removal must reach the database.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveArtikel_KundenReservierungRow(ByVal row As Artikel_KundenReservierungRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Supplies the XML schema type for serializing this table: a sequence of schema elements
        ''' and one diffgram element, tagged with the DataSet namespace and the table class name. As
        ''' a side effect it adds the DataSet's own schema to the given set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A fresh DataSet instance is created only to read its Namespace and its serializable
            ' schema; no rows are involved.
            Dim ds As Artikel_Kundenreservierungen = New Artikel_Kundenreservierungen()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The first wildcard accepts any number of elements from the XML Schema namespace,
            ' checked laxly, which is where the inline schema sits.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how XmlSchemaAny expresses an unbounded maxOccurs.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The second wildcard needs exactly one element from the diffgram namespace, holding
            ' the row data with its change state; MaxOccurs keeps its default of one.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' Fixed attribute values let a reader match the XML to this DataSet namespace and to
            ' this table class.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Artikel_KundenReservierungDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' When the set already holds schemas for the same target namespace, each one is
            ' compared byte for byte with the DataSet schema, so the same schema is not added
            ' twice.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The DataSet schema is written to s1 once; each candidate is rewritten into
                    ' s2 for comparison against it.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' SetLength(0) clears what the previous candidate left in s2 before the
                        ' next one is written.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Streams of different length cannot match, so the byte loop runs only
                        ' when the lengths agree.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' The empty loop advances both streams together until a byte differs
                            ' or s1 is used up. Example: two 120-byte schemas that first differ at
                            ' byte 40 stop with Position 40 on s1, which is not 120, so the next
                            ' candidate is tried.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 counts as a match; the type is returned
                            ' without adding the schema again.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both streams on every exit, including the early
                    ' Return inside the loop and any exception from Write.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when the namespace was absent or no candidate matched; the DataSet schema is
            ' added, then the same type is returned as in the matching case.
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' TableName is set before initialization so that the table carries its fixed name
            ' while InitClass runs.
            Me.TableName = "Artikel_KundenReservierung_Details"
            ' BeginInit and EndInit bracket InitClass, so DataTable can defer parts of its setup
            ' until EndInit.
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are set only where the source table differs from
            ' its DataSet, so values the table merely inherited are not fixed on the new table.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture names, and Option Compare Text makes that
            ' comparison ignore case.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied whether or not they differ from the DataSet's
            ' values.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores columns and rows from the serialization stream;
            ' InitVars then binds the cached column fields to those restored columns, and without
            ' it every ...Column property would return Nothing.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each ...Column property returns the field that InitVars binds by name, so a column
        ''' renamed in the table but not in InitVars yields Nothing here.
        ''' </summary>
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
        
        ''' <summary>
        ''' The umlaut in this column name has to match the name string used in InitVars exactly for
        ''' the lookup there to find the column.
        ''' </summary>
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
        
        ''' <summary>
        ''' Browsable(false) keeps this count out of designer property grids; the value is simply
        ''' Rows.Count.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The cast to the typed row holds because rows in this table are created as
        ''' Artikel_KundenReservierung_DetailsRow; an index outside 0 to Count - 1 throws from Rows.
        ''' </summary>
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
        
        ''' <summary>
        ''' Adds a row that was made by this table's NewRow; Rows.Add rejects a row that already
        ''' belongs to another table and enforces the table's constraints.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddArtikel_KundenReservierung_DetailsRow(ByVal row As Artikel_KundenReservierung_DetailsRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds and adds a detail row in one call, taking VorgangNr from the given header row
        ''' instead of from a parameter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddArtikel_KundenReservierung_DetailsRow(ByVal parentArtikel_KundenReservierungRowByFK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details As Artikel_KundenReservierungRow, ByVal LfdNr As Short, ByVal ArtikelIdent As Integer, ByVal MengeBestellt As Double, ByVal MengeZugewiesen As Double, ByVal Best_VorgangNr As Integer, ByVal Best_WE_VorgangNr As Integer, ByVal Best_LfdNr As Short, ByVal VK As Double, ByVal vormerken As Boolean, ByVal VerlagBest As Boolean, ByVal BestAbt_Bemerkung As String, ByVal MengeAusLagerGebucht As Double, ByVal LagerBuchungsDatum As Date, ByVal Bemerkung As String, ByVal MengeUrsprünglichBestellt As Double, ByVal ZugewiesenDatum As Date) As Artikel_KundenReservierung_DetailsRow
            Dim rowArtikel_KundenReservierung_DetailsRow As Artikel_KundenReservierung_DetailsRow = CType(Me.NewRow,Artikel_KundenReservierung_DetailsRow)
            ' The array order must match the table's column order, with slot 0 for VorgangNr,
            ' which stays Nothing until a parent row fills it.
            Dim columnValuesArray() As Object = New Object() {Nothing, LfdNr, ArtikelIdent, MengeBestellt, MengeZugewiesen, Best_VorgangNr, Best_WE_VorgangNr, Best_LfdNr, VK, vormerken, VerlagBest, BestAbt_Bemerkung, MengeAusLagerGebucht, LagerBuchungsDatum, Bemerkung, MengeUrsprünglichBestellt, ZugewiesenDatum}
            If (Not (parentArtikel_KundenReservierungRowByFK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details) Is Nothing) Then
                ' The parent row's first column supplies VorgangNr. Example: a header row whose
                ' first column holds "R-100", with LfdNr 1, gives a detail row keyed ("R-100", 1).
                columnValuesArray(0) = parentArtikel_KundenReservierungRowByFK_Artikel_KundenReservierung_Artikel_KundenReservierung_Details(0)
            End If
            ' Setting ItemArray assigns every column in one step; a Nothing entry leaves that
            ' column at its default value, which covers VorgangNr when no parent row is given.
            rowArtikel_KundenReservierung_DetailsRow.ItemArray = columnValuesArray
            ' Rows.Add checks constraints, so a second row with the same VorgangNr and LfdNr
            ' throws instead of being added.
            Me.Rows.Add(rowArtikel_KundenReservierung_DetailsRow)
            Return rowArtikel_KundenReservierung_DetailsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByVorgangNrLfdNr(ByVal VorgangNr As String, ByVal LfdNr As Short) As Artikel_KundenReservierung_DetailsRow
            ' Rows.Find needs a primary key on VorgangNr and LfdNr, in that order, and returns
            ' Nothing when no row matches. It uses the table's CaseSensitive setting, not Option
            ' Compare Text.
            Return CType(Me.Rows.Find(New Object() {VorgangNr, LfdNr}),Artikel_KundenReservierung_DetailsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone builds the new table through CreateInstance, which is why the cast to
            ' this type succeeds.
            Dim cln As Artikel_KundenReservierung_DetailsDataTable = CType(MyBase.Clone,Artikel_KundenReservierung_DetailsDataTable)
            ' InitVars rebinds the cached column fields to the clone's own columns so that its
            ' accessors do not point at the source table's columns.
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Overriding CreateInstance makes the base Clone and copy operations produce this
            ' typed table rather than a plain DataTable.
            Return New Artikel_KundenReservierung_DetailsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            ' Columns are looked up by name, and a name that is not in the table leaves its field
            ' Nothing without raising an error, so these strings must stay in step with the
            ' table's column names.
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
        
    End Class
    
End Class
