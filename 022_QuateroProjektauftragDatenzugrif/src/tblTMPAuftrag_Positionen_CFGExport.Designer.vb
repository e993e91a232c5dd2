Partial Public Class tblTMPAuftrag_Positionen_CFGExport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TMPAuftrag_Positionen_CFGExportDataTable
        Inherits Global.System.Data.TypedTableBase(Of TMPAuftrag_Positionen_CFGExportRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TMPAuftrag_Positionen_CFGExportRow
            Get
                Return CType(Me.Rows(index),TMPAuftrag_Positionen_CFGExportRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TMPAuftrag_Positionen_CFGExportRowChanging As TMPAuftrag_Positionen_CFGExportRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TMPAuftrag_Positionen_CFGExportRowChanged As TMPAuftrag_Positionen_CFGExportRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TMPAuftrag_Positionen_CFGExportRowDeleting As TMPAuftrag_Positionen_CFGExportRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TMPAuftrag_Positionen_CFGExportRowDeleted As TMPAuftrag_Positionen_CFGExportRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddTMPAuftrag_Positionen_CFGExportRow(ByVal row As TMPAuftrag_Positionen_CFGExportRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddTMPAuftrag_Positionen_CFGExportRow( _
                    ByVal ProgID As String,  _
                    ByVal AuftragNr As String,  _
                    ByVal LfdZaehler As Integer,  _
                    ByVal LfdNummer As String,  _
                    ByVal UB As String,  _
                    ByVal AUSNR As String,  _
                    ByVal ZZ3 As String,  _
                    ByVal ZZ4 As String,  _
                    ByVal MENGE As Double,  _
                    ByVal EINHEIT As String,  _
                    ByVal EP As Double,  _
                    ByVal ZEITANS As String,  _
                    ByVal EPANTEL1 As Double,  _
                    ByVal EPANTEL2 As Double,  _
                    ByVal EPANTEL3 As Double,  _
                    ByVal EPANTEL4 As Double,  _
                    ByVal EPANTEL5 As Double,  _
                    ByVal EPANTEL6 As Double,  _
                    ByVal GP As Double,  _
                    ByVal Kurz1 As String,  _
                    ByVal Kurz2 As String,  _
                    ByVal Kurz3 As String,  _
                    ByVal Kurz4 As String,  _
                    ByVal Kurz5 As String,  _
                    ByVal Kurz6 As String,  _
                    ByVal Kurz7 As String,  _
                    ByVal Kurz8 As String,  _
                    ByVal Kurz9 As String,  _
                    ByVal POSART1 As String,  _
                    ByVal POSART2 As String,  _
                    ByVal Gruppe As String,  _
                    ByVal LVGRART As String,  _
                    ByVal KENNWORT As String,  _
                    ByVal AUFABDM As Double,  _
                    ByVal PAUSCH As Double,  _
                    ByVal Posi As String,  _
                    ByVal STLNR As String,  _
                    ByVal VN As String,  _
                    ByVal KNR1 As String,  _
                    ByVal KNR2 As String,  _
                    ByVal KNR3 As String,  _
                    ByVal KNR4 As String,  _
                    ByVal KNR5 As String,  _
                    ByVal KNR6 As String,  _
                    ByVal KNR7 As String,  _
                    ByVal KNR8 As String,  _
                    ByVal KNR9 As String,  _
                    ByVal POSTYP As String,  _
                    ByVal POSSTAT As String,  _
                    ByVal EPAUFGL As Boolean,  _
                    ByVal ZUSCHLAG As String,  _
                    ByVal WIEVOR As String,  _
                    ByVal KZFRMENG As String,  _
                    ByVal MA As Boolean,  _
                    ByVal NACHTRKZ As String,  _
                    ByVal TA As String,  _
                    ByVal TB As String,  _
                    ByVal TEXTSYST As String,  _
                    ByVal AUFABFAK As Double,  _
                    ByVal AuftragsBearbeitungFelder As String,  _
                    ByVal HKZ As String,  _
                    ByVal LohnMinuten As Double,  _
                    ByVal PreisProLohnMinute As Double,  _
                    ByVal PreisProStdDurchschnitt As Double,  _
                    ByVal Gemeinkosten As Double,  _
                    ByVal LohngebKosten As Double,  _
                    ByVal ArtikelNummer As String,  _
                    ByVal BestellNummer As String,  _
                    ByVal MATCHCODE As String,  _
                    ByVal Suchwort As String,  _
                    ByVal MengeAufmass As Double,  _
                    ByVal VonAufmassBlätter As Boolean,  _
                    ByVal MengeLieferschein As Double,  _
                    ByVal VonLieferschein As Boolean,  _
                    ByVal DataNorm As String,  _
                    ByVal Multi As Double,  _
                    ByVal StundenBetrag As Double,  _
                    ByVal StundenAnzahl As Double,  _
                    ByVal ProzentZuAbschlag As Double,  _
                    ByVal Langtext As String,  _
                    ByVal ArtikelAuswahl As Short,  _
                    ByVal ZeilenTyp As Short,  _
                    ByVal VonLfdNr As String,  _
                    ByVal BisLfdNr As String,  _
                    ByVal PaketPreis As Double,  _
                    ByVal PaketPreisMat As Double,  _
                    ByVal PaketPreisLohn As Double,  _
                    ByVal PaketMenge As Double,  _
                    ByVal ZuschlagAufLohnMatBeides As Short,  _
                    ByVal PreisInfoArt As String,  _
                    ByVal PreisInfoPreis As Double,  _
                    ByVal VonLfdZaehler As Integer,  _
                    ByVal BisLfdZaehler As Integer,  _
                    ByVal Kennung As Short,  _
                    ByVal ZuschlagNormAltEvtlKennung As Short,  _
                    ByVal KennungString As String,  _
                    ByVal KURZAN As String,  _
                    ByVal OZ28 As String,  _
                    ByVal GaebEP As Double,  _
                    ByVal GaebGB As Double,  _
                    ByVal Zu_Material As Double,  _
                    ByVal Zu_Lohn As Double,  _
                    ByVal OZ As String,  _
                    ByVal RechnungNummer As String,  _
                    ByVal Zu_Fremd As Double,  _
                    ByVal ZuschlagGruppe As String,  _
                    ByVal AuslösungProStd As Double,  _
                    ByVal KalkIstOK As Boolean,  _
                    ByVal Ausblenden As Boolean,  _
                    ByVal ChildsClosed As Boolean,  _
                    ByVal ZugangLagerGebucht As String,  _
                    ByVal AbgangLagerGebucht As String,  _
                    ByVal GAEB_FrMenge As Boolean,  _
                    ByVal HatUnterPos As Boolean,  _
                    ByVal LohnMinutenEigen As Double,  _
                    ByVal LohnMinutenFremd As Double,  _
                    ByVal MinutenWahl As String,  _
                    ByVal Zu_Lohn_EK As Double,  _
                    ByVal Zu_Material_EK As Double,  _
                    ByVal Zu_Fremd_EK As Double,  _
                    ByVal LfdNrTmp As Integer,  _
                    ByVal TmpFormatZahl As Integer,  _
                    ByVal LieferMontierenText As String,  _
                    ByVal Zeitmarke() As Byte,  _
                    ByVal Para35Anteil As Double,  _
                    ByVal KalkManuellNichtOk As Byte,  _
                    ByVal BruttoPreis As Double,  _
                    ByVal MWSTID As Byte) As TMPAuftrag_Positionen_CFGExportRow
            Dim rowTMPAuftrag_Positionen_CFGExportRow As TMPAuftrag_Positionen_CFGExportRow = CType(Me.NewRow,TMPAuftrag_Positionen_CFGExportRow)
            Dim columnValuesArray() As Object = New Object() {ProgID, Nothing, AuftragNr, LfdZaehler, LfdNummer, UB, AUSNR, ZZ3, ZZ4, MENGE, EINHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, Kurz5, Kurz6, Kurz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, PAUSCH, Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POSTYP, POSSTAT, EPAUFGL, ZUSCHLAG, WIEVOR, KZFRMENG, MA, NACHTRKZ, TA, TB, TEXTSYST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, LohnMinuten, PreisProLohnMinute, PreisProStdDurchschnitt, Gemeinkosten, LohngebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, VonAufmassBlätter, MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBetrag, StundenAnzahl, ProzentZuAbschlag, Langtext, ArtikelAuswahl, ZeilenTyp, VonLfdNr, BisLfdNr, PaketPreis, PaketPreisMat, PaketPreisLohn, PaketMenge, ZuschlagAufLohnMatBeides, PreisInfoArt, PreisInfoPreis, VonLfdZaehler, BisLfdZaehler, Kennung, ZuschlagNormAltEvtlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Material, Zu_Lohn, OZ, RechnungNummer, Zu_Fremd, ZuschlagGruppe, AuslösungProStd, KalkIstOK, Ausblenden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUnterPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, Zu_Material_EK, Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeitmarke, Para35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID}
            rowTMPAuftrag_Positionen_CFGExportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTMPAuftrag_Positionen_CFGExportRow)
            Return rowTMPAuftrag_Positionen_CFGExportRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByProgIDID(ByVal ProgID As String, ByVal ID As Integer) As TMPAuftrag_Positionen_CFGExportRow
            Return CType(Me.Rows.Find(New Object() {ProgID, ID}),TMPAuftrag_Positionen_CFGExportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TMPAuftrag_Positionen_CFGExportDataTable = CType(MyBase.Clone,TMPAuftrag_Positionen_CFGExportDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TMPAuftrag_Positionen_CFGExportDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnProgID = MyBase.Columns("ProgID")
            Me.columnID = MyBase.Columns("ID")
            Me.columnAuftragNr = MyBase.Columns("AuftragNr")
            Me.columnLfdZaehler = MyBase.Columns("LfdZaehler")
            Me.columnLfdNummer = MyBase.Columns("LfdNummer")
            Me.columnUB = MyBase.Columns("UB")
            Me.columnAUSNR = MyBase.Columns("AUSNR")
            Me.columnZZ3 = MyBase.Columns("ZZ3")
            Me.columnZZ4 = MyBase.Columns("ZZ4")
            Me.columnMENGE = MyBase.Columns("MENGE")
            Me.columnEINHEIT = MyBase.Columns("EINHEIT")
            Me.columnEP = MyBase.Columns("EP")
            Me.columnZEITANS = MyBase.Columns("ZEITANS")
            Me.columnEPANTEL1 = MyBase.Columns("EPANTEL1")
            Me.columnEPANTEL2 = MyBase.Columns("EPANTEL2")
            Me.columnEPANTEL3 = MyBase.Columns("EPANTEL3")
            Me.columnEPANTEL4 = MyBase.Columns("EPANTEL4")
            Me.columnEPANTEL5 = MyBase.Columns("EPANTEL5")
            Me.columnEPANTEL6 = MyBase.Columns("EPANTEL6")
            Me.columnGP = MyBase.Columns("GP")
            Me.columnKurz1 = MyBase.Columns("Kurz1")
            Me.columnKurz2 = MyBase.Columns("Kurz2")
            Me.columnKurz3 = MyBase.Columns("Kurz3")
            Me.columnKurz4 = MyBase.Columns("Kurz4")
            Me.columnKurz5 = MyBase.Columns("Kurz5")
            Me.columnKurz6 = MyBase.Columns("Kurz6")
            Me.columnKurz7 = MyBase.Columns("Kurz7")
            Me.columnKurz8 = MyBase.Columns("Kurz8")
            Me.columnKurz9 = MyBase.Columns("Kurz9")
            Me.columnPOSART1 = MyBase.Columns("POSART1")
            Me.columnPOSART2 = MyBase.Columns("POSART2")
            Me.columnGruppe = MyBase.Columns("Gruppe")
            Me.columnLVGRART = MyBase.Columns("LVGRART")
            Me.columnKENNWORT = MyBase.Columns("KENNWORT")
            Me.columnAUFABDM = MyBase.Columns("AUFABDM")
            Me.columnPAUSCH = MyBase.Columns("PAUSCH")
            Me.columnPosi = MyBase.Columns("Posi")
            Me.columnSTLNR = MyBase.Columns("STLNR")
            Me.columnVN = MyBase.Columns("VN")
            Me.columnKNR1 = MyBase.Columns("KNR1")
            Me.columnKNR2 = MyBase.Columns("KNR2")
            Me.columnKNR3 = MyBase.Columns("KNR3")
            Me.columnKNR4 = MyBase.Columns("KNR4")
            Me.columnKNR5 = MyBase.Columns("KNR5")
            Me.columnKNR6 = MyBase.Columns("KNR6")
            Me.columnKNR7 = MyBase.Columns("KNR7")
            Me.columnKNR8 = MyBase.Columns("KNR8")
            Me.columnKNR9 = MyBase.Columns("KNR9")
            Me.columnPOSTYP = MyBase.Columns("POSTYP")
            Me.columnPOSSTAT = MyBase.Columns("POSSTAT")
            Me.columnEPAUFGL = MyBase.Columns("EPAUFGL")
            Me.columnZUSCHLAG = MyBase.Columns("ZUSCHLAG")
            Me.columnWIEVOR = MyBase.Columns("WIEVOR")
            Me.columnKZFRMENG = MyBase.Columns("KZFRMENG")
            Me.columnMA = MyBase.Columns("MA")
            Me.columnNACHTRKZ = MyBase.Columns("NACHTRKZ")
            Me.columnTA = MyBase.Columns("TA")
            Me.columnTB = MyBase.Columns("TB")
            Me.columnTEXTSYST = MyBase.Columns("TEXTSYST")
            Me.columnAUFABFAK = MyBase.Columns("AUFABFAK")
            Me.columnAuftragsBearbeitungFelder = MyBase.Columns("AuftragsBearbeitungFelder")
            Me.columnHKZ = MyBase.Columns("HKZ")
            Me.columnLohnMinuten = MyBase.Columns("LohnMinuten")
            Me.columnPreisProLohnMinute = MyBase.Columns("PreisProLohnMinute")
            Me.columnPreisProStdDurchschnitt = MyBase.Columns("PreisProStdDurchschnitt")
            Me.columnGemeinkosten = MyBase.Columns("Gemeinkosten")
            Me.columnLohngebKosten = MyBase.Columns("LohngebKosten")
            Me.columnArtikelNummer = MyBase.Columns("ArtikelNummer")
            Me.columnBestellNummer = MyBase.Columns("BestellNummer")
            Me.columnMATCHCODE = MyBase.Columns("MATCHCODE")
            Me.columnSuchwort = MyBase.Columns("Suchwort")
            Me.columnMengeAufmass = MyBase.Columns("MengeAufmass")
            Me.columnVonAufmassBlätter = MyBase.Columns("VonAufmassBlätter")
            Me.columnMengeLieferschein = MyBase.Columns("MengeLieferschein")
            Me.columnVonLieferschein = MyBase.Columns("VonLieferschein")
            Me.columnDataNorm = MyBase.Columns("DataNorm")
            Me.columnMulti = MyBase.Columns("Multi")
            Me.columnStundenBetrag = MyBase.Columns("StundenBetrag")
            Me.columnStundenAnzahl = MyBase.Columns("StundenAnzahl")
            Me.columnProzentZuAbschlag = MyBase.Columns("ProzentZuAbschlag")
            Me.columnLangtext = MyBase.Columns("Langtext")
            Me.columnArtikelAuswahl = MyBase.Columns("ArtikelAuswahl")
            Me.columnZeilenTyp = MyBase.Columns("ZeilenTyp")
            Me.columnVonLfdNr = MyBase.Columns("VonLfdNr")
            Me.columnBisLfdNr = MyBase.Columns("BisLfdNr")
            Me.columnPaketPreis = MyBase.Columns("PaketPreis")
            Me.columnPaketPreisMat = MyBase.Columns("PaketPreisMat")
            Me.columnPaketPreisLohn = MyBase.Columns("PaketPreisLohn")
            Me.columnPaketMenge = MyBase.Columns("PaketMenge")
            Me.columnZuschlagAufLohnMatBeides = MyBase.Columns("ZuschlagAufLohnMatBeides")
            Me.columnPreisInfoArt = MyBase.Columns("PreisInfoArt")
            Me.columnPreisInfoPreis = MyBase.Columns("PreisInfoPreis")
            Me.columnVonLfdZaehler = MyBase.Columns("VonLfdZaehler")
            Me.columnBisLfdZaehler = MyBase.Columns("BisLfdZaehler")
            Me.columnKennung = MyBase.Columns("Kennung")
            Me.columnZuschlagNormAltEvtlKennung = MyBase.Columns("ZuschlagNormAltEvtlKennung")
            Me.columnKennungString = MyBase.Columns("KennungString")
            Me.columnKURZAN = MyBase.Columns("KURZAN")
            Me.columnOZ28 = MyBase.Columns("OZ28")
            Me.columnGaebEP = MyBase.Columns("GaebEP")
            Me.columnGaebGB = MyBase.Columns("GaebGB")
            Me.columnZu_Material = MyBase.Columns("Zu_Material")
            Me.columnZu_Lohn = MyBase.Columns("Zu_Lohn")
            Me.columnOZ = MyBase.Columns("OZ")
            Me.columnRechnungNummer = MyBase.Columns("RechnungNummer")
            Me.columnZu_Fremd = MyBase.Columns("Zu_Fremd")
            Me.columnZuschlagGruppe = MyBase.Columns("ZuschlagGruppe")
            Me.columnAuslösungProStd = MyBase.Columns("AuslösungProStd")
            Me.columnKalkIstOK = MyBase.Columns("KalkIstOK")
            Me.columnAusblenden = MyBase.Columns("Ausblenden")
            Me.columnChildsClosed = MyBase.Columns("ChildsClosed")
            Me.columnZugangLagerGebucht = MyBase.Columns("ZugangLagerGebucht")
            Me.columnAbgangLagerGebucht = MyBase.Columns("AbgangLagerGebucht")
            Me.columnGAEB_FrMenge = MyBase.Columns("GAEB_FrMenge")
            Me.columnHatUnterPos = MyBase.Columns("HatUnterPos")
            Me.columnLohnMinutenEigen = MyBase.Columns("LohnMinutenEigen")
            Me.columnLohnMinutenFremd = MyBase.Columns("LohnMinutenFremd")
            Me.columnMinutenWahl = MyBase.Columns("MinutenWahl")
            Me.columnZu_Lohn_EK = MyBase.Columns("Zu_Lohn_EK")
            Me.columnZu_Material_EK = MyBase.Columns("Zu_Material_EK")
            Me.columnZu_Fremd_EK = MyBase.Columns("Zu_Fremd_EK")
            Me.columnLfdNrTmp = MyBase.Columns("LfdNrTmp")
            Me.columnTmpFormatZahl = MyBase.Columns("TmpFormatZahl")
            Me.columnLieferMontierenText = MyBase.Columns("LieferMontierenText")
            Me.columnZeitmarke = MyBase.Columns("Zeitmarke")
            Me.columnPara35Anteil = MyBase.Columns("Para35Anteil")
            Me.columnKalkManuellNichtOk = MyBase.Columns("KalkManuellNichtOk")
            Me.columnBruttoPreis = MyBase.Columns("BruttoPreis")
            Me.columnMWSTID = MyBase.Columns("MWSTID")
        End Sub
        
    End Class
    
End Class
