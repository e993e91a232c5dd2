Option Strict Off
Option Explicit On

Partial Public Class tblTMPAuftrag_Positionen_CFGExport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TMPAuftrag_Positionen_CFGExportRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZuschlagNormAltEvtlKennung() As Short
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZuschlagNormAltEvtlKennungColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ZuschlagNormAltEvtlKennung in Tabelle TMPAuftrag_Positionen_CFGE"& _ 
                            "xport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZuschlagNormAltEvtlKennungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KennungString() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.KennungStringColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte KennungString in Tabelle TMPAuftrag_Positionen_CFGExport ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.KennungStringColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KURZAN() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.KURZANColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte KURZAN in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.KURZANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OZ28() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.OZ28Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte OZ28 in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.OZ28Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GaebEP() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.GaebEPColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte GaebEP in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.GaebEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GaebGB() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.GaebGBColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte GaebGB in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.GaebGBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Zu_Material() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.Zu_MaterialColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Zu_Material in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.Zu_MaterialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Zu_Lohn() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.Zu_LohnColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Zu_Lohn in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.Zu_LohnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OZ() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.OZColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte OZ in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.OZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RechnungNummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.RechnungNummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte RechnungNummer in Tabelle TMPAuftrag_Positionen_CFGExport ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.RechnungNummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Zu_Fremd() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.Zu_FremdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Zu_Fremd in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.Zu_FremdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZuschlagGruppe() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZuschlagGruppeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ZuschlagGruppe in Tabelle TMPAuftrag_Positionen_CFGExport ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZuschlagGruppeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AuslösungProStd() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.AuslösungProStdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte AuslösungProStd in Tabelle TMPAuftrag_Positionen_CFGExport ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.AuslösungProStdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KalkIstOK() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.KalkIstOKColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte KalkIstOK in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.KalkIstOKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ausblenden() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.AusblendenColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Ausblenden in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.AusblendenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ChildsClosed() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.ChildsClosedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ChildsClosed in Tabelle TMPAuftrag_Positionen_CFGExport ist DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.ChildsClosedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZugangLagerGebucht() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZugangLagerGebuchtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ZugangLagerGebucht in Tabelle TMPAuftrag_Positionen_CFGExport i"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZugangLagerGebuchtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AbgangLagerGebucht() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.AbgangLagerGebuchtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte AbgangLagerGebucht in Tabelle TMPAuftrag_Positionen_CFGExport i"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.AbgangLagerGebuchtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GAEB_FrMenge() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.GAEB_FrMengeColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte GAEB_FrMenge in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.GAEB_FrMengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HatUnterPos() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.HatUnterPosColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte HatUnterPos in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.HatUnterPosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LohnMinutenEigen() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.LohnMinutenEigenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LohnMinutenEigen in Tabelle TMPAuftrag_Positionen_CFGExport ist "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.LohnMinutenEigenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LohnMinutenFremd() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.LohnMinutenFremdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LohnMinutenFremd in Tabelle TMPAuftrag_Positionen_CFGExport ist "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.LohnMinutenFremdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MinutenWahl() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.MinutenWahlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte MinutenWahl in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.MinutenWahlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Zu_Lohn_EK() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.Zu_Lohn_EKColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Zu_Lohn_EK in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.Zu_Lohn_EKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Zu_Material_EK() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.Zu_Material_EKColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Zu_Material_EK in Tabelle TMPAuftrag_Positionen_CFGExport ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.Zu_Material_EKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Zu_Fremd_EK() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.Zu_Fremd_EKColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Zu_Fremd_EK in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.Zu_Fremd_EKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LfdNrTmp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.LfdNrTmpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LfdNrTmp in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.LfdNrTmpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TmpFormatZahl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.TmpFormatZahlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte TmpFormatZahl in Tabelle TMPAuftrag_Positionen_CFGExport ist DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.TmpFormatZahlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LieferMontierenText() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.LieferMontierenTextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LieferMontierenText in Tabelle TMPAuftrag_Positionen_CFGExport i"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.LieferMontierenTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Zeitmarke() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZeitmarkeColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Zeitmarke in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.ZeitmarkeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Para35Anteil() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.Para35AnteilColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Para35Anteil in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.Para35AnteilColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KalkManuellNichtOk() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.KalkManuellNichtOkColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte KalkManuellNichtOk in Tabelle TMPAuftrag_Positionen_CFGExport is"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.KalkManuellNichtOkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BruttoPreis() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_Positionen_CFGExport.BruttoPreisColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte BruttoPreis in Tabelle TMPAuftrag_Positionen_CFGExport ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_Positionen_CFGExport.BruttoPreisColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
