Partial Public Class Kasse_AbschlussDaten
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Kasse_AbschlussDatenRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Telecash_Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Telecash_AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Telecash_Anz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Telecash_AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Bücherschecks_Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Bücherschecks_AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Bücherschecks_Anz in Tabelle Kasse_AbschlussDaten ist DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Bücherschecks_AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BelegDatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.BelegDatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte BelegDatum in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.BelegDatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Cent_20Anz_Rolle() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Cent_20Anz_RolleColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Cent_20Anz_Rolle in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Cent_20Anz_RolleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PruefProtokoll() As String
            Get
                If Me.IsPruefProtokollNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableKasse_AbschlussDaten.PruefProtokollColumn),String)
                End If
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.PruefProtokollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Telecash_Voll() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Telecash_VollColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Telecash_Voll in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Telecash_VollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Telecash_Halb() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Telecash_HalbColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Telecash_Halb in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Telecash_HalbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Telecash_Null() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Telecash_NullColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Telecash_Null in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Telecash_NullColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Kredit_Voll() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Kredit_VollColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kredit_Voll in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Kredit_VollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Kredit_Halb() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Kredit_HalbColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kredit_Halb in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Kredit_HalbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Kredit_Null() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Kredit_NullColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kredit_Null in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Kredit_NullColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Bar_Gutschriften() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Bar_GutschriftenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Bar_Gutschriften in Tabelle Kasse_AbschlussDaten ist DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Bar_GutschriftenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Bar_Gutscheine() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Bar_GutscheineColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Bar_Gutscheine in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Bar_GutscheineColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Bar_Null() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Bar_NullColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Bar_Null in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Bar_NullColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Bar_Rechnungen() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Bar_RechnungenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Bar_Rechnungen in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Bar_RechnungenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Bar_Halb() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Bar_HalbColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Bar_Halb in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Bar_HalbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Bar_Voll() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Bar_VollColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Bar_Voll in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Bar_VollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Kredit_Gutschriften() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Kredit_GutschriftenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kredit_Gutschriften in Tabelle Kasse_AbschlussDaten ist DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Kredit_GutschriftenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Kredit_Gutscheine() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Kredit_GutscheineColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kredit_Gutscheine in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Kredit_GutscheineColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Kredit_Rechnungen() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Kredit_RechnungenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kredit_Rechnungen in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Kredit_RechnungenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Telecash_Gutschriften() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Telecash_GutschriftenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Telecash_Gutschriften in Tabelle Kasse_AbschlussDaten ist DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Telecash_GutschriftenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Telecash_Gutscheine() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Telecash_GutscheineColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Telecash_Gutscheine in Tabelle Kasse_AbschlussDaten ist DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Telecash_GutscheineColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Telecash_Rechnungen() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Telecash_RechnungenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Telecash_Rechnungen in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Telecash_RechnungenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Maestro_Gutschriften() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Maestro_GutschriftenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Maestro_Gutschriften in Tabelle Kasse_AbschlussDaten ist DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Maestro_GutschriftenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Maestro_Gutscheine() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Maestro_GutscheineColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Maestro_Gutscheine in Tabelle Kasse_AbschlussDaten ist DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Maestro_GutscheineColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Maestro_Rechnungen() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Maestro_RechnungenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Maestro_Rechnungen in Tabelle Kasse_AbschlussDaten ist DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Maestro_RechnungenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Maestro_Null() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Maestro_NullColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Maestro_Null in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Maestro_NullColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Maestro_Halb() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Maestro_HalbColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Maestro_Halb in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Maestro_HalbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Maestro_Voll() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Maestro_VollColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Maestro_Voll in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Maestro_VollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Maestro_Anz() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Maestro_AnzColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Maestro_Anz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Maestro_AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Maestro_Soll() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Maestro_SollColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Maestro_Soll in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Maestro_SollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Maestro_Ist() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Maestro_IstColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Maestro_Ist in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Maestro_IstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property RabattBetrag_Voll() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.RabattBetrag_VollColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte RabattBetrag_Voll in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.RabattBetrag_VollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property RabattBetrag_Halb() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.RabattBetrag_HalbColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte RabattBetrag_Halb in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.RabattBetrag_HalbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property RabattBetrag_Ohne() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.RabattBetrag_OhneColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte RabattBetrag_Ohne in Tabelle Kasse_AbschlussDaten ist DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.RabattBetrag_OhneColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
