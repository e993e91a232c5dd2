Partial Public Class tblTMPAuftrag_Positionen_CFGExport
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class TMPAuftrag_Positionen_CFGExportRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kurz9() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.Kurz9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kurz9 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.Kurz9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSART1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.POSART1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte POSART1 in Tabelle TMPAuftrag_Positionen_CFGExport ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.POSART1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSART2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.POSART2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte POSART2 in Tabelle TMPAuftrag_Positionen_CFGExport ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.POSART2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Gruppe() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.GruppeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Gruppe in Tabelle TMPAuftrag_Positionen_CFGExport ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.GruppeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LVGRART() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.LVGRARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LVGRART in Tabelle TMPAuftrag_Positionen_CFGExport ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.LVGRARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KENNWORT() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.KENNWORTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte KENNWORT in Tabelle TMPAuftrag_Positionen_CFGExport ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.KENNWORTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AUFABDM() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.AUFABDMColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte AUFABDM in Tabelle TMPAuftrag_Positionen_CFGExport ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.AUFABDMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PAUSCH() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.PAUSCHColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PAUSCH in Tabelle TMPAuftrag_Positionen_CFGExport ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.PAUSCHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Posi() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.PosiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Posi in Tabelle TMPAuftrag_Positionen_CFGExport ist DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.PosiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property STLNR() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.STLNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte STLNR in Tabelle TMPAuftrag_Positionen_CFGExport ist DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.STLNRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VN() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.VNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte VN in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.VNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KNR1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.KNR1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte KNR1 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.KNR1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KNR2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.KNR2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte KNR2 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.KNR2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KNR3() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.KNR3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte KNR3 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.KNR3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KNR4() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.KNR4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte KNR4 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.KNR4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KNR5() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.KNR5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte KNR5 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.KNR5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KNR6() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.KNR6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte KNR6 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.KNR6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KNR7() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.KNR7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte KNR7 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.KNR7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KNR8() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.KNR8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte KNR8 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.KNR8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KNR9() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.KNR9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte KNR9 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.KNR9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSTYP() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.POSTYPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte POSTYP in Tabelle TMPAuftrag_Positionen_CFGExport ist DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.POSTYPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSSTAT() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.POSSTATColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte POSSTAT in Tabelle TMPAuftrag_Positionen_CFGExport ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.POSSTATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EPAUFGL() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.EPAUFGLColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte EPAUFGL in Tabelle TMPAuftrag_Positionen_CFGExport ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.EPAUFGLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZUSCHLAG() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZUSCHLAGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ZUSCHLAG in Tabelle TMPAuftrag_Positionen_CFGExport ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZUSCHLAGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WIEVOR() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.WIEVORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte WIEVOR in Tabelle TMPAuftrag_Positionen_CFGExport ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.WIEVORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KZFRMENG() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.KZFRMENGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte KZFRMENG in Tabelle TMPAuftrag_Positionen_CFGExport ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.KZFRMENGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MA() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.MAColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte MA in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.MAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NACHTRKZ() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.NACHTRKZColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte NACHTRKZ in Tabelle TMPAuftrag_Positionen_CFGExport ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.NACHTRKZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TA() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.TAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte TA in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.TAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TB() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.TBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte TB in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.TBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TEXTSYST() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.TEXTSYSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte TEXTSYST in Tabelle TMPAuftrag_Positionen_CFGExport ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.TEXTSYSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AUFABFAK() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.AUFABFAKColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte AUFABFAK in Tabelle TMPAuftrag_Positionen_CFGExport ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.AUFABFAKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AuftragsBearbeitungFelder() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.AuftragsBearbeitungFelderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte AuftragsBearbeitungFelder in Tabelle TMPAuftrag_Positione"& _ 
                            "n_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.AuftragsBearbeitungFelderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HKZ() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.HKZColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte HKZ in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.HKZColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
