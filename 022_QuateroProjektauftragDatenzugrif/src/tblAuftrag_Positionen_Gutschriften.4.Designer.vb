Option Strict Off
Option Explicit On

Partial Public Class tblAuftrag_Positionen_Gutschriften
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Auftrag_Positionen_GutschriftenRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AUFABDM() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.AUFABDMColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte AUFABDM in Tabelle Auftrag_Positionen_Gutschriften ist DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.AUFABDMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PAUSCH() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.PAUSCHColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PAUSCH in Tabelle Auftrag_Positionen_Gutschriften ist DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.PAUSCHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Posi() As String
            Get
                If Me.IsPosiNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.PosiColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.PosiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property STLNR() As String
            Get
                If Me.IsSTLNRNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.STLNRColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.STLNRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VN() As String
            Get
                If Me.IsVNNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.VNColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.VNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KNR1() As String
            Get
                If Me.IsKNR1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.KNR1Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.KNR1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KNR2() As String
            Get
                If Me.IsKNR2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.KNR2Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.KNR2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KNR3() As String
            Get
                If Me.IsKNR3Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.KNR3Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.KNR3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KNR4() As String
            Get
                If Me.IsKNR4Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.KNR4Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.KNR4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KNR5() As String
            Get
                If Me.IsKNR5Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.KNR5Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.KNR5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KNR6() As String
            Get
                If Me.IsKNR6Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.KNR6Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.KNR6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KNR7() As String
            Get
                If Me.IsKNR7Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.KNR7Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.KNR7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KNR8() As String
            Get
                If Me.IsKNR8Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.KNR8Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.KNR8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KNR9() As String
            Get
                If Me.IsKNR9Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.KNR9Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.KNR9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSTYP() As String
            Get
                If Me.IsPOSTYPNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.POSTYPColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.POSTYPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSSTAT() As String
            Get
                If Me.IsPOSSTATNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.POSSTATColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.POSSTATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EPAUFGL() As Boolean
            Get
                If Me.IsEPAUFGLNull Then
                    Return False
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.EPAUFGLColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.EPAUFGLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZUSCHLAG() As String
            Get
                If Me.IsZUSCHLAGNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.ZUSCHLAGColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.ZUSCHLAGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WIEVOR() As String
            Get
                If Me.IsWIEVORNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.WIEVORColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.WIEVORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KZFRMENG() As String
            Get
                If Me.IsKZFRMENGNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.KZFRMENGColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.KZFRMENGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MA() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.MAColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte MA in Tabelle Auftrag_Positionen_Gutschriften ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.MAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NACHTRKZ() As String
            Get
                If Me.IsNACHTRKZNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.NACHTRKZColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.NACHTRKZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TA() As String
            Get
                If Me.IsTANull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.TAColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.TAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TB() As String
            Get
                If Me.IsTBNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.TBColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.TBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TEXTSYST() As String
            Get
                If Me.IsTEXTSYSTNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.TEXTSYSTColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.TEXTSYSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AUFABFAK() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.AUFABFAKColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte AUFABFAK in Tabelle Auftrag_Positionen_Gutschriften ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.AUFABFAKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AuftragsBearbeitungFelder() As String
            Get
                If Me.IsAuftragsBearbeitungFelderNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.AuftragsBearbeitungFelderColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.AuftragsBearbeitungFelderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HKZ() As String
            Get
                If Me.IsHKZNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.HKZColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.HKZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LohnMinuten() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.LohnMinutenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LohnMinuten in Tabelle Auftrag_Positionen_Gutschriften "& _ 
                            "ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.LohnMinutenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PreisProLohnMinute() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.PreisProLohnMinuteColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PreisProLohnMinute in Tabelle Auftrag_Positionen_Gutschri"& _ 
                            "ften ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.PreisProLohnMinuteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PreisProStdDurchschnitt() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.PreisProStdDurchschnittColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PreisProStdDurchschnitt in Tabelle Auftrag_Positionen_Gut"& _ 
                            "schriften ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.PreisProStdDurchschnittColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Gemeinkosten() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.GemeinkostenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Gemeinkosten in Tabelle Auftrag_Positionen_Gutschriften "& _ 
                            "ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.GemeinkostenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LohngebKosten() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.LohngebKostenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LohngebKosten in Tabelle Auftrag_Positionen_Gutschriften "& _ 
                            "ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.LohngebKostenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ArtikelNummer() As String
            Get
                If Me.IsArtikelNummerNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.ArtikelNummerColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.ArtikelNummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BestellNummer() As String
            Get
                If Me.IsBestellNummerNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.BestellNummerColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.BestellNummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MATCHCODE() As String
            Get
                If Me.IsMATCHCODENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.MATCHCODEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.MATCHCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Suchwort() As String
            Get
                If Me.IsSuchwortNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.SuchwortColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.SuchwortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MengeAufmass() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.MengeAufmassColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte MengeAufmass in Tabelle Auftrag_Positionen_Gutschriften "& _ 
                            "ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.MengeAufmassColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VonAufmassBlätter() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.VonAufmassBlätterColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte VonAufmassBlätter in Tabelle Auftrag_Positionen_Gutschrif"& _ 
                            "ten ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.VonAufmassBlätterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MengeLieferschein() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.MengeLieferscheinColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte MengeLieferschein in Tabelle Auftrag_Positionen_Gutschri"& _ 
                            "ften ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.MengeLieferscheinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VonLieferschein() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.VonLieferscheinColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte VonLieferschein in Tabelle Auftrag_Positionen_Gutschrifte"& _ 
                            "n ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.VonLieferscheinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DataNorm() As String
            Get
                If Me.IsDataNormNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.DataNormColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.DataNormColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Multi() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.MultiColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Multi in Tabelle Auftrag_Positionen_Gutschriften ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.MultiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property StundenBetrag() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.StundenBetragColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte StundenBetrag in Tabelle Auftrag_Positionen_Gutschriften "& _ 
                            "ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.StundenBetragColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
