Option Strict Off
Option Explicit On

Partial Public Class tblAuftrag_Positionen_Gutschriften
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Auftrag_Positionen_GutschriftenRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property StundenAnzahl() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.StundenAnzahlColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte StundenAnzahl in Tabelle Auftrag_Positionen_Gutschriften ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.StundenAnzahlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ProzentZuAbschlag() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.ProzentZuAbschlagColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ProzentZuAbschlag in Tabelle Auftrag_Positionen_Gutschriften"& _ 
                            " ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.ProzentZuAbschlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Langtext() As String
            Get
                If Me.IsLangtextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.LangtextColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.LangtextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ArtikelAuswahl() As Short
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.ArtikelAuswahlColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ArtikelAuswahl in Tabelle Auftrag_Positionen_Gutschriften is"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.ArtikelAuswahlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZeilenTyp() As Short
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.ZeilenTypColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ZeilenTyp in Tabelle Auftrag_Positionen_Gutschriften ist DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.ZeilenTypColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VonLfdNr() As String
            Get
                If Me.IsVonLfdNrNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.VonLfdNrColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.VonLfdNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BisLfdNr() As String
            Get
                If Me.IsBisLfdNrNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.BisLfdNrColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.BisLfdNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaketPreis() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.PaketPreisColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PaketPreis in Tabelle Auftrag_Positionen_Gutschriften ist DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.PaketPreisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaketPreisMat() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.PaketPreisMatColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PaketPreisMat in Tabelle Auftrag_Positionen_Gutschriften ist "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.PaketPreisMatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaketPreisLohn() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.PaketPreisLohnColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PaketPreisLohn in Tabelle Auftrag_Positionen_Gutschriften is"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.PaketPreisLohnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaketMenge() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.PaketMengeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PaketMenge in Tabelle Auftrag_Positionen_Gutschriften ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.PaketMengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZuschlagAufLohnMatBeides() As Short
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.ZuschlagAufLohnMatBeidesColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ZuschlagAufLohnMatBeides in Tabelle Auftrag_Positionen_Gutsc"& _ 
                            "hriften ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.ZuschlagAufLohnMatBeidesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PreisInfoArt() As String
            Get
                If Me.IsPreisInfoArtNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.PreisInfoArtColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.PreisInfoArtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PreisInfoPreis() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.PreisInfoPreisColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PreisInfoPreis in Tabelle Auftrag_Positionen_Gutschriften is"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.PreisInfoPreisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VonLfdZaehler() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.VonLfdZaehlerColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte VonLfdZaehler in Tabelle Auftrag_Positionen_Gutschriften is"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.VonLfdZaehlerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BisLfdZaehler() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.BisLfdZaehlerColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte BisLfdZaehler in Tabelle Auftrag_Positionen_Gutschriften ist "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.BisLfdZaehlerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kennung() As Short
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.KennungColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kennung in Tabelle Auftrag_Positionen_Gutschriften ist DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.KennungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZuschlagNormAltEvtlKennung() As Short
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.ZuschlagNormAltEvtlKennungColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ZuschlagNormAltEvtlKennung in Tabelle Auftrag_Positionen_Gut"& _ 
                            "schriften ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.ZuschlagNormAltEvtlKennungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KennungString() As String
            Get
                If Me.IsKennungStringNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.KennungStringColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.KennungStringColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KURZAN() As String
            Get
                If Me.IsKURZANNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.KURZANColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.KURZANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OZ28() As String
            Get
                If Me.IsOZ28Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.OZ28Column),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.OZ28Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GaebEP() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.GaebEPColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte GaebEP in Tabelle Auftrag_Positionen_Gutschriften ist DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.GaebEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GaebGB() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.GaebGBColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte GaebGB in Tabelle Auftrag_Positionen_Gutschriften ist DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.GaebGBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Zu_Material() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.Zu_MaterialColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Zu_Material in Tabelle Auftrag_Positionen_Gutschriften ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.Zu_MaterialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Zu_Lohn() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.Zu_LohnColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Zu_Lohn in Tabelle Auftrag_Positionen_Gutschriften ist DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.Zu_LohnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GutschriftNummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.GutschriftNummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte GutschriftNummer in Tabelle Auftrag_Positionen_Gutschriften "& _ 
                            "ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.GutschriftNummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OZ() As String
            Get
                If Me.IsOZNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.OZColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.OZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Zu_Fremd() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.Zu_FremdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Zu_Fremd in Tabelle Auftrag_Positionen_Gutschriften ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.Zu_FremdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZuschlagGruppe() As String
            Get
                If Me.IsZuschlagGruppeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.ZuschlagGruppeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.ZuschlagGruppeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AuslösungProStd() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.AuslösungProStdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte AuslösungProStd in Tabelle Auftrag_Positionen_Gutschriften i"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.AuslösungProStdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KalkIstOK() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.KalkIstOKColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte KalkIstOK in Tabelle Auftrag_Positionen_Gutschriften ist DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.KalkIstOKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ausblenden() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.AusblendenColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Ausblenden in Tabelle Auftrag_Positionen_Gutschriften ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.AusblendenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ChildsClosed() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.ChildsClosedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ChildsClosed in Tabelle Auftrag_Positionen_Gutschriften ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.ChildsClosedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZugangLagerGebucht() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.ZugangLagerGebuchtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ZugangLagerGebucht in Tabelle Auftrag_Positionen_Gutschrifte"& _ 
                            "n ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.ZugangLagerGebuchtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AbgangLagerGebucht() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.AbgangLagerGebuchtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte AbgangLagerGebucht in Tabelle Auftrag_Positionen_Gutschrifte"& _ 
                            "n ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.AbgangLagerGebuchtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GAEB_FrMenge() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAuftrag_Positionen_Gutschriften.GAEB_FrMengeColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte GAEB_FrMenge in Tabelle Auftrag_Positionen_Gutschriften ist "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuftrag_Positionen_Gutschriften.GAEB_FrMengeColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
