Option Strict Off
Option Explicit On

Partial Public Class tblAuftrag_Positionen_Gutschriften
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class Auftrag_Positionen_GutschriftenDataTable
        Inherits Global.System.Data.TypedTableBase(Of Auftrag_Positionen_GutschriftenRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewAuftrag_Positionen_GutschriftenRow() As Auftrag_Positionen_GutschriftenRow
            Return CType(Me.NewRow,Auftrag_Positionen_GutschriftenRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Auftrag_Positionen_GutschriftenRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Auftrag_Positionen_GutschriftenRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Auftrag_Positionen_GutschriftenRowChangedEvent) Is Nothing) Then
                RaiseEvent Auftrag_Positionen_GutschriftenRowChanged(Me, New Auftrag_Positionen_GutschriftenRowChangeEvent(CType(e.Row,Auftrag_Positionen_GutschriftenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Auftrag_Positionen_GutschriftenRowChangingEvent) Is Nothing) Then
                RaiseEvent Auftrag_Positionen_GutschriftenRowChanging(Me, New Auftrag_Positionen_GutschriftenRowChangeEvent(CType(e.Row,Auftrag_Positionen_GutschriftenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Auftrag_Positionen_GutschriftenRowDeletedEvent) Is Nothing) Then
                RaiseEvent Auftrag_Positionen_GutschriftenRowDeleted(Me, New Auftrag_Positionen_GutschriftenRowChangeEvent(CType(e.Row,Auftrag_Positionen_GutschriftenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Auftrag_Positionen_GutschriftenRowDeletingEvent) Is Nothing) Then
                RaiseEvent Auftrag_Positionen_GutschriftenRowDeleting(Me, New Auftrag_Positionen_GutschriftenRowChangeEvent(CType(e.Row,Auftrag_Positionen_GutschriftenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveAuftrag_Positionen_GutschriftenRow(ByVal row As Auftrag_Positionen_GutschriftenRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As tblAuftrag_Positionen_Gutschriften = New tblAuftrag_Positionen_Gutschriften()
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
            attribute2.FixedValue = "Auftrag_Positionen_GutschriftenDataTable"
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
    Partial Public Class Auftrag_Positionen_GutschriftenRow
        Inherits Global.System.Data.DataRow
        
        Private tableAuftrag_Positionen_Gutschriften As Auftrag_Positionen_GutschriftenDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAuftrag_Positionen_Gutschriften = CType(Me.Table,Auftrag_Positionen_GutschriftenDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AuftragNr() As String
            Get
                Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.AuftragNrColumn),String)
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.AuftragNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LfdZaehler() As Integer
            Get
                Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.LfdZaehlerColumn),Integer)
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.LfdZaehlerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LfdNummer() As String
            Get
                If Me.IsLfdNummerNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.LfdNummerColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.LfdNummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EchterZähler() As Integer
            Get
                Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.EchterZählerColumn),Integer)
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.EchterZählerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UB() As String
            Get
                If Me.IsUBNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.UBColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.UBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AUSNR() As String
            Get
                If Me.IsAUSNRNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.AUSNRColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.AUSNRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZZ3() As String
            Get
                If Me.IsZZ3Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.ZZ3Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.ZZ3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZZ4() As String
            Get
                If Me.IsZZ4Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.ZZ4Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.ZZ4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MENGE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.MENGEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte MENGE in Tabelle Auftrag_Positionen_Gutschriften ist DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.MENGEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EINHEIT() As String
            Get
                If Me.IsEINHEITNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.EINHEITColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.EINHEITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EP() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.EPColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EP in Tabelle Auftrag_Positionen_Gutschriften ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.EPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZEITANS() As String
            Get
                If Me.IsZEITANSNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.ZEITANSColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.ZEITANSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EPANTEL1() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.EPANTEL1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EPANTEL1 in Tabelle Auftrag_Positionen_Gutschriften ist DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.EPANTEL1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EPANTEL2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.EPANTEL2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EPANTEL2 in Tabelle Auftrag_Positionen_Gutschriften ist DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.EPANTEL2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EPANTEL3() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.EPANTEL3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EPANTEL3 in Tabelle Auftrag_Positionen_Gutschriften ist DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.EPANTEL3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EPANTEL4() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.EPANTEL4Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EPANTEL4 in Tabelle Auftrag_Positionen_Gutschriften ist DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.EPANTEL4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EPANTEL5() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.EPANTEL5Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EPANTEL5 in Tabelle Auftrag_Positionen_Gutschriften ist DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.EPANTEL5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EPANTEL6() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.EPANTEL6Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EPANTEL6 in Tabelle Auftrag_Positionen_Gutschriften ist DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.EPANTEL6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GP() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.GPColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte GP in Tabelle Auftrag_Positionen_Gutschriften ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.GPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kurz1() As String
            Get
                If Me.IsKurz1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.Kurz1Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.Kurz1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kurz2() As String
            Get
                If Me.IsKurz2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.Kurz2Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.Kurz2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kurz3() As String
            Get
                If Me.IsKurz3Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.Kurz3Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.Kurz3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kurz4() As String
            Get
                If Me.IsKurz4Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.Kurz4Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.Kurz4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kurz5() As String
            Get
                If Me.IsKurz5Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.Kurz5Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.Kurz5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kurz6() As String
            Get
                If Me.IsKurz6Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.Kurz6Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.Kurz6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kurz7() As String
            Get
                If Me.IsKurz7Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.Kurz7Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.Kurz7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kurz8() As String
            Get
                If Me.IsKurz8Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.Kurz8Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.Kurz8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kurz9() As String
            Get
                If Me.IsKurz9Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.Kurz9Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.Kurz9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSART1() As String
            Get
                If Me.IsPOSART1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.POSART1Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.POSART1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSART2() As String
            Get
                If Me.IsPOSART2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.POSART2Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.POSART2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Gruppe() As String
            Get
                If Me.IsGruppeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.GruppeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.GruppeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LVGRART() As String
            Get
                If Me.IsLVGRARTNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.LVGRARTColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.LVGRARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KENNWORT() As String
            Get
                If Me.IsKENNWORTNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.KENNWORTColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.KENNWORTColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
