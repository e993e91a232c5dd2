Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class Artikel_Kundenreservierungen
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Artikel_KundenReservierungDataTable
        Inherits Global.System.Data.TypedTableBase(Of Artikel_KundenReservierungRow)
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddArtikel_KundenReservierungRow(ByVal row As Artikel_KundenReservierungRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddArtikel_KundenReservierungRow( _
                    ByVal VorgangNr As String,  _
                    ByVal KundenNr As Integer,  _
                    ByVal DatumOrder As Date,  _
                    ByVal Skonto As Double,  _
                    ByVal DatumSkontoBis As Date,  _
                    ByVal IhrZeichen As String,  _
                    ByVal UnserZeichen As String,  _
                    ByVal Bemerkung As String,  _
                    ByVal Verarbeitungshinweis As String,  _
                    ByVal eMail_Abweichend As String,  _
                    ByVal eMail_BE As Boolean,  _
                    ByVal eMail_WE As Boolean,  _
                    ByVal eMail_FM As Boolean,  _
                    ByVal eMail_BE_sent As Boolean,  _
                    ByVal eMail_WE_sent As Boolean,  _
                    ByVal eMail_FM_sent As Boolean,  _
                    ByVal ArtBenachrichtigung As Short,  _
                    ByVal InfoFlag As Integer,  _
                    ByVal Anrufen As Boolean,  _
                    ByVal ModusAbholscheinAusgabe As Short) As Artikel_KundenReservierungRow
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
        
    End Class
    
End Class
