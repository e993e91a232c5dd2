Option Strict Off
Option Explicit On

Partial Public Class Kasse_AbschlussDaten
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Kasse_AbschlussDatenDataTable
        Inherits Global.System.Data.TypedTableBase(Of Kasse_AbschlussDatenRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveKasse_AbschlussDatenRow(ByVal row As Kasse_AbschlussDatenRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As Kasse_AbschlussDaten = New Kasse_AbschlussDaten()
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
            attribute2.FixedValue = "Kasse_AbschlussDatenDataTable"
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
    Partial Public Class Kasse_AbschlussDatenRow
        Inherits Global.System.Data.DataRow
        
        Private tableKasse_AbschlussDaten As Kasse_AbschlussDatenDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableKasse_AbschlussDaten = CType(Me.Table,Kasse_AbschlussDatenDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableKasse_AbschlussDaten.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Kasse() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.KasseColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kasse in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.KasseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AbschlussNr() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.AbschlussNrColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte AbschlussNr in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.AbschlussNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AbschlussID() As String
            Get
                If Me.IsAbschlussIDNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableKasse_AbschlussDaten.AbschlussIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.AbschlussIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Bar() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.BarColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Bar in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.BarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Lastschriften_Ist() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Lastschriften_IstColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Lastschriften_Ist in Tabelle Kasse_AbschlussDaten ist DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Lastschriften_IstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Lastschriften_Soll() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Lastschriften_SollColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Lastschriften_Soll in Tabelle Kasse_AbschlussDaten ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Lastschriften_SollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Bücherschecks_Ist() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Bücherschecks_IstColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Bücherschecks_Ist in Tabelle Kasse_AbschlussDaten ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Bücherschecks_IstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Bücherschecks_Soll() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Bücherschecks_SollColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Bücherschecks_Soll in Tabelle Kasse_AbschlussDaten ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Bücherschecks_SollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Kreditkarten_Ist() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Kreditkarten_IstColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kreditkarten_Ist in Tabelle Kasse_AbschlussDaten ist DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Kreditkarten_IstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Kreditkarten_Soll() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Kreditkarten_SollColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kreditkarten_Soll in Tabelle Kasse_AbschlussDaten ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Kreditkarten_SollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Telecash_Ist() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Telecash_IstColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Telecash_Ist in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Telecash_IstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Teleash_Soll() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Teleash_SollColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Teleash_Soll in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Teleash_SollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Anfang() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.AnfangColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Anfang in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.AnfangColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Ist() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.IstColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Ist in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.IstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Soll() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.SollColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Soll in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.SollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Differenz() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.DifferenzColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Differenz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.DifferenzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Abschöpfung() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.AbschöpfungColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Abschöpfung in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.AbschöpfungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Vortrag() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.VortragColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Vortrag in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.VortragColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Einzahlungen() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.EinzahlungenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Einzahlungen in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.EinzahlungenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Auszahlungen() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.AuszahlungenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Auszahlungen in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.AuszahlungenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Gutscheine() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.GutscheineColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Gutscheine in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.GutscheineColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Gutschriften() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.GutschriftenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Gutschriften in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.GutschriftenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Umsatz_Voll() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Umsatz_VollColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Umsatz_Voll in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Umsatz_VollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Umsatz_Halb() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Umsatz_HalbColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Umsatz_Halb in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Umsatz_HalbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Umsatz_Ohne() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Umsatz_OhneColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Umsatz_Ohne in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Umsatz_OhneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BezahlteRechnungen() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.BezahlteRechnungenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte BezahlteRechnungen in Tabelle Kasse_AbschlussDaten ist DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.BezahlteRechnungenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AnzahlKunden() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.AnzahlKundenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte AnzahlKunden in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.AnzahlKundenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property LadenUmsatz() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.LadenUmsatzColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LadenUmsatz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.LadenUmsatzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BesorgungsUmsatz() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.BesorgungsUmsatzColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte BesorgungsUmsatz in Tabelle Kasse_AbschlussDaten ist DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.BesorgungsUmsatzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Geändert() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.GeändertColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Geändert in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.GeändertColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
