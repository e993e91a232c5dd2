Option Strict Off
Option Explicit On

Partial Public Class tblTMPAuftrag_Positionen_CFGExport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TMPAuftrag_Positionen_CFGExportDataTable
        Inherits Global.System.Data.TypedTableBase(Of TMPAuftrag_Positionen_CFGExportRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TMPAuftrag_Positionen_CFGExportRowDeleted(Me, New TMPAuftrag_Positionen_CFGExportRowChangeEvent(CType(e.Row,TMPAuftrag_Positionen_CFGExportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TMPAuftrag_Positionen_CFGExportRowDeleting(Me, New TMPAuftrag_Positionen_CFGExportRowChangeEvent(CType(e.Row,TMPAuftrag_Positionen_CFGExportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveTMPAuftrag_Positionen_CFGExportRow(ByVal row As TMPAuftrag_Positionen_CFGExportRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As tblTMPAuftrag_Positionen_CFGExport = New tblTMPAuftrag_Positionen_CFGExport()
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
            attribute2.FixedValue = "TMPAuftrag_Positionen_CFGExportDataTable"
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
    Partial Public Class TMPAuftrag_Positionen_CFGExportRow
        Inherits Global.System.Data.DataRow
        
        Private tableTMPAuftrag_Positionen_CFGExport As TMPAuftrag_Positionen_CFGExportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTMPAuftrag_Positionen_CFGExport = CType(Me.Table,TMPAuftrag_Positionen_CFGExportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ProgID() As String
            Get
                Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.ProgIDColumn),String)
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.ProgIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AuftragNr() As String
            Get
                Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.AuftragNrColumn),String)
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.AuftragNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LfdZaehler() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.LfdZaehlerColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LfdZaehler in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.LfdZaehlerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LfdNummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.LfdNummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LfdNummer in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.LfdNummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UB() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.UBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte UB in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.UBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AUSNR() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.AUSNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte AUSNR in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.AUSNRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZZ3() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZZ3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ZZ3 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZZ3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZZ4() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZZ4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ZZ4 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZZ4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MENGE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.MENGEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte MENGE in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.MENGEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EINHEIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.EINHEITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EINHEIT in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.EINHEITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EP() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.EPColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EP in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.EPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZEITANS() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZEITANSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ZEITANS in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZEITANSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EPANTEL1() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.EPANTEL1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EPANTEL1 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.EPANTEL1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EPANTEL2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.EPANTEL2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EPANTEL2 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.EPANTEL2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EPANTEL3() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.EPANTEL3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EPANTEL3 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.EPANTEL3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EPANTEL4() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.EPANTEL4Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EPANTEL4 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.EPANTEL4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EPANTEL5() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.EPANTEL5Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EPANTEL5 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.EPANTEL5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EPANTEL6() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.EPANTEL6Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EPANTEL6 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.EPANTEL6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GP() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.GPColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte GP in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.GPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kurz1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.Kurz1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kurz1 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.Kurz1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kurz2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.Kurz2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kurz2 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.Kurz2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kurz3() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.Kurz3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kurz3 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.Kurz3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kurz4() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.Kurz4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kurz4 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.Kurz4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kurz5() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.Kurz5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kurz5 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.Kurz5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kurz6() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.Kurz6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kurz6 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.Kurz6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kurz7() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.Kurz7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kurz7 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.Kurz7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kurz8() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.Kurz8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kurz8 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.Kurz8Column) = value
            End Set
        End Property
        
    End Class
    
End Class
