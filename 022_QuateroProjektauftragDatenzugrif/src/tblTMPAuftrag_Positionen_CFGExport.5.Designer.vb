Option Strict Off
Option Explicit On

Partial Public Class tblTMPAuftrag_Positionen_CFGExport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TMPAuftrag_Positionen_CFGExportRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LohnMinuten() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.LohnMinutenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LohnMinuten in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.LohnMinutenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PreisProLohnMinute() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.PreisProLohnMinuteColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PreisProLohnMinute in Tabelle TMPAuftrag_Positionen_CFGExport "& _ 
                            "ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.PreisProLohnMinuteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PreisProStdDurchschnitt() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.PreisProStdDurchschnittColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PreisProStdDurchschnitt in Tabelle TMPAuftrag_Positionen_CFGEx"& _ 
                            "port ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.PreisProStdDurchschnittColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Gemeinkosten() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.GemeinkostenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Gemeinkosten in Tabelle TMPAuftrag_Positionen_CFGExport ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.GemeinkostenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LohngebKosten() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.LohngebKostenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LohngebKosten in Tabelle TMPAuftrag_Positionen_CFGExport ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.LohngebKostenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ArtikelNummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.ArtikelNummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ArtikelNummer in Tabelle TMPAuftrag_Positionen_CFGExport ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.ArtikelNummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BestellNummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.BestellNummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte BestellNummer in Tabelle TMPAuftrag_Positionen_CFGExport ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.BestellNummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MATCHCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.MATCHCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte MATCHCODE in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.MATCHCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Suchwort() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.SuchwortColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Suchwort in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.SuchwortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MengeAufmass() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.MengeAufmassColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte MengeAufmass in Tabelle TMPAuftrag_Positionen_CFGExport ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.MengeAufmassColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VonAufmassBlätter() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.VonAufmassBlätterColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte VonAufmassBlätter in Tabelle TMPAuftrag_Positionen_CFGExport i"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.VonAufmassBlätterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MengeLieferschein() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.MengeLieferscheinColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte MengeLieferschein in Tabelle TMPAuftrag_Positionen_CFGExport i"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.MengeLieferscheinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VonLieferschein() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.VonLieferscheinColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte VonLieferschein in Tabelle TMPAuftrag_Positionen_CFGExport ist "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.VonLieferscheinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DataNorm() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.DataNormColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte DataNorm in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.DataNormColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Multi() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.MultiColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Multi in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.MultiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property StundenBetrag() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.StundenBetragColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte StundenBetrag in Tabelle TMPAuftrag_Positionen_CFGExport ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.StundenBetragColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property StundenAnzahl() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.StundenAnzahlColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte StundenAnzahl in Tabelle TMPAuftrag_Positionen_CFGExport ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.StundenAnzahlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ProzentZuAbschlag() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.ProzentZuAbschlagColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ProzentZuAbschlag in Tabelle TMPAuftrag_Positionen_CFGExport i"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.ProzentZuAbschlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Langtext() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.LangtextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Langtext in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.LangtextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ArtikelAuswahl() As Short
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.ArtikelAuswahlColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ArtikelAuswahl in Tabelle TMPAuftrag_Positionen_CFGExport ist "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.ArtikelAuswahlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZeilenTyp() As Short
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZeilenTypColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ZeilenTyp in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZeilenTypColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VonLfdNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.VonLfdNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte VonLfdNr in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.VonLfdNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BisLfdNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.BisLfdNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte BisLfdNr in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.BisLfdNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaketPreis() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.PaketPreisColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PaketPreis in Tabelle TMPAuftrag_Positionen_CFGExport ist DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.PaketPreisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaketPreisMat() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.PaketPreisMatColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PaketPreisMat in Tabelle TMPAuftrag_Positionen_CFGExport ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.PaketPreisMatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaketPreisLohn() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.PaketPreisLohnColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PaketPreisLohn in Tabelle TMPAuftrag_Positionen_CFGExport ist "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.PaketPreisLohnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaketMenge() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.PaketMengeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PaketMenge in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.PaketMengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZuschlagAufLohnMatBeides() As Short
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZuschlagAufLohnMatBeidesColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ZuschlagAufLohnMatBeides in Tabelle TMPAuftrag_Positionen_CFGE"& _ 
                            "xport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZuschlagAufLohnMatBeidesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PreisInfoArt() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.PreisInfoArtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PreisInfoArt in Tabelle TMPAuftrag_Positionen_CFGExport ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.PreisInfoArtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PreisInfoPreis() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.PreisInfoPreisColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PreisInfoPreis in Tabelle TMPAuftrag_Positionen_CFGExport ist "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.PreisInfoPreisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VonLfdZaehler() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.VonLfdZaehlerColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte VonLfdZaehler in Tabelle TMPAuftrag_Positionen_CFGExport ist "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.VonLfdZaehlerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BisLfdZaehler() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.BisLfdZaehlerColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte BisLfdZaehler in Tabelle TMPAuftrag_Positionen_CFGExport ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.BisLfdZaehlerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kennung() As Short
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.KennungColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kennung in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.KennungColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
