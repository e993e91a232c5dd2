Partial Public Class Kasse_AbschlussDaten
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Kasse_AbschlussDatenRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property LetzteÄnderung() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.LetzteÄnderungColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LetzteÄnderung in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.LetzteÄnderungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Bemerkung() As String
            Get
                If Me.IsBemerkungNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableKasse_AbschlussDaten.BemerkungColumn),String)
                End If
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.BemerkungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Zeitmarke() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.ZeitmarkeColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Zeitmarke in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.ZeitmarkeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VonDatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.VonDatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte VonDatum in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.VonDatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BisDatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.BisDatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte BisDatum in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.BisDatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Kassierer() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.KassiererColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kassierer in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.KassiererColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TeleCash_soll() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.TeleCash_sollColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte TeleCash_soll in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.TeleCash_sollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Gebucht() As Boolean
            Get
                Return CType(Me(Me.tableKasse_AbschlussDaten.GebuchtColumn),Boolean)
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.GebuchtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Auszahlungen_Voll() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Auszahlungen_VollColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Auszahlungen_Voll in Tabelle Kasse_AbschlussDaten ist DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Auszahlungen_VollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Auszahlungen_Halb() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Auszahlungen_HalbColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Auszahlungen_Halb in Tabelle Kasse_AbschlussDaten ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Auszahlungen_HalbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Auszahlungen_Ohne() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Auszahlungen_OhneColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Auszahlungen_Ohne in Tabelle Kasse_AbschlussDaten ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Auszahlungen_OhneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Cent_1Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Cent_1AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Cent_1Anz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Cent_1AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Cent_2Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Cent_2AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Cent_2Anz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Cent_2AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Cent_5Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Cent_5AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Cent_5Anz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Cent_5AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Cent_10Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Cent_10AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Cent_10Anz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Cent_10AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Cent_20Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Cent_20AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Cent_20Anz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Cent_20AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Cent_50Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Cent_50AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Cent_50Anz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Cent_50AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Euro_1Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Euro_1AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Euro_1Anz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Euro_1AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Euro_2Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Euro_2AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Euro_2Anz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Euro_2AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Euro_5Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Euro_5AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Euro_5Anz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Euro_5AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Euro_10Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Euro_10AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Euro_10Anz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Euro_10AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Euro_20Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Euro_20AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Euro_20Anz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Euro_20AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Euro_50Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Euro_50AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Euro_50Anz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Euro_50AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Euro_100Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Euro_100AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Euro_100Anz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Euro_100AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Euro_200Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Euro_200AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Euro_200Anz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Euro_200AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Euro_500Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Euro_500AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Euro_500Anz in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Euro_500AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Cent_1Anz_Rolle() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Cent_1Anz_RolleColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Cent_1Anz_Rolle in Tabelle Kasse_AbschlussDaten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Cent_1Anz_RolleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Cent_2Anz_Rolle() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Cent_2Anz_RolleColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Cent_2Anz_Rolle in Tabelle Kasse_AbschlussDaten ist DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Cent_2Anz_RolleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Cent_5Anz_Rolle() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Cent_5Anz_RolleColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Cent_5Anz_Rolle in Tabelle Kasse_AbschlussDaten ist DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Cent_5Anz_RolleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Cent_10Anz_Rolle() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Cent_10Anz_RolleColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Cent_10Anz_Rolle in Tabelle Kasse_AbschlussDaten ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Cent_10Anz_RolleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Cent_50Anz_Rolle() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Cent_50Anz_RolleColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Cent_50Anz_Rolle in Tabelle Kasse_AbschlussDaten ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Cent_50Anz_RolleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Euro_1Anz_Rolle() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Euro_1Anz_RolleColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Euro_1Anz_Rolle in Tabelle Kasse_AbschlussDaten ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Euro_1Anz_RolleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Euro_2Anz_Rolle() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Euro_2Anz_RolleColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Euro_2Anz_Rolle in Tabelle Kasse_AbschlussDaten ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Euro_2Anz_RolleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Lastschriften_Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Lastschriften_AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Lastschriften_Anz in Tabelle Kasse_AbschlussDaten ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Lastschriften_AnzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Kreditkarten_Anz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKasse_AbschlussDaten.Kreditkarten_AnzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kreditkarten_Anz in Tabelle Kasse_AbschlussDaten ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableKasse_AbschlussDaten.Kreditkarten_AnzColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
