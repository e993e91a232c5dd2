Partial Public Class tblTMPAuftrag_Positionen_CFGExport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TMPAuftrag_Positionen_CFGExportDataTable
        Inherits Global.System.Data.TypedTableBase(Of TMPAuftrag_Positionen_CFGExportRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnProgID = New Global.System.Data.DataColumn("ProgID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProgID)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnAuftragNr = New Global.System.Data.DataColumn("AuftragNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAuftragNr)
            Me.columnLfdZaehler = New Global.System.Data.DataColumn("LfdZaehler", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLfdZaehler)
            Me.columnLfdNummer = New Global.System.Data.DataColumn("LfdNummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLfdNummer)
            Me.columnUB = New Global.System.Data.DataColumn("UB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUB)
            Me.columnAUSNR = New Global.System.Data.DataColumn("AUSNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUSNR)
            Me.columnZZ3 = New Global.System.Data.DataColumn("ZZ3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZZ3)
            Me.columnZZ4 = New Global.System.Data.DataColumn("ZZ4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZZ4)
            Me.columnMENGE = New Global.System.Data.DataColumn("MENGE", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMENGE)
            Me.columnEINHEIT = New Global.System.Data.DataColumn("EINHEIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEINHEIT)
            Me.columnEP = New Global.System.Data.DataColumn("EP", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEP)
            Me.columnZEITANS = New Global.System.Data.DataColumn("ZEITANS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZEITANS)
            Me.columnEPANTEL1 = New Global.System.Data.DataColumn("EPANTEL1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEPANTEL1)
            Me.columnEPANTEL2 = New Global.System.Data.DataColumn("EPANTEL2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEPANTEL2)
            Me.columnEPANTEL3 = New Global.System.Data.DataColumn("EPANTEL3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEPANTEL3)
            Me.columnEPANTEL4 = New Global.System.Data.DataColumn("EPANTEL4", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEPANTEL4)
            Me.columnEPANTEL5 = New Global.System.Data.DataColumn("EPANTEL5", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEPANTEL5)
            Me.columnEPANTEL6 = New Global.System.Data.DataColumn("EPANTEL6", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEPANTEL6)
            Me.columnGP = New Global.System.Data.DataColumn("GP", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGP)
            Me.columnKurz1 = New Global.System.Data.DataColumn("Kurz1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKurz1)
            Me.columnKurz2 = New Global.System.Data.DataColumn("Kurz2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKurz2)
            Me.columnKurz3 = New Global.System.Data.DataColumn("Kurz3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKurz3)
            Me.columnKurz4 = New Global.System.Data.DataColumn("Kurz4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKurz4)
            Me.columnKurz5 = New Global.System.Data.DataColumn("Kurz5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKurz5)
            Me.columnKurz6 = New Global.System.Data.DataColumn("Kurz6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKurz6)
            Me.columnKurz7 = New Global.System.Data.DataColumn("Kurz7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKurz7)
            Me.columnKurz8 = New Global.System.Data.DataColumn("Kurz8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKurz8)
            Me.columnKurz9 = New Global.System.Data.DataColumn("Kurz9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKurz9)
            Me.columnPOSART1 = New Global.System.Data.DataColumn("POSART1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSART1)
            Me.columnPOSART2 = New Global.System.Data.DataColumn("POSART2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSART2)
            Me.columnGruppe = New Global.System.Data.DataColumn("Gruppe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGruppe)
            Me.columnLVGRART = New Global.System.Data.DataColumn("LVGRART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLVGRART)
            Me.columnKENNWORT = New Global.System.Data.DataColumn("KENNWORT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKENNWORT)
            Me.columnAUFABDM = New Global.System.Data.DataColumn("AUFABDM", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUFABDM)
            Me.columnPAUSCH = New Global.System.Data.DataColumn("PAUSCH", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAUSCH)
            Me.columnPosi = New Global.System.Data.DataColumn("Posi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPosi)
            Me.columnSTLNR = New Global.System.Data.DataColumn("STLNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTLNR)
            Me.columnVN = New Global.System.Data.DataColumn("VN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVN)
            Me.columnKNR1 = New Global.System.Data.DataColumn("KNR1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKNR1)
            Me.columnKNR2 = New Global.System.Data.DataColumn("KNR2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKNR2)
            Me.columnKNR3 = New Global.System.Data.DataColumn("KNR3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKNR3)
            Me.columnKNR4 = New Global.System.Data.DataColumn("KNR4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKNR4)
            Me.columnKNR5 = New Global.System.Data.DataColumn("KNR5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKNR5)
            Me.columnKNR6 = New Global.System.Data.DataColumn("KNR6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKNR6)
            Me.columnKNR7 = New Global.System.Data.DataColumn("KNR7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKNR7)
            Me.columnKNR8 = New Global.System.Data.DataColumn("KNR8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKNR8)
            Me.columnKNR9 = New Global.System.Data.DataColumn("KNR9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKNR9)
            Me.columnPOSTYP = New Global.System.Data.DataColumn("POSTYP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSTYP)
            Me.columnPOSSTAT = New Global.System.Data.DataColumn("POSSTAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSSTAT)
            Me.columnEPAUFGL = New Global.System.Data.DataColumn("EPAUFGL", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEPAUFGL)
            Me.columnZUSCHLAG = New Global.System.Data.DataColumn("ZUSCHLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZUSCHLAG)
            Me.columnWIEVOR = New Global.System.Data.DataColumn("WIEVOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWIEVOR)
            Me.columnKZFRMENG = New Global.System.Data.DataColumn("KZFRMENG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKZFRMENG)
            Me.columnMA = New Global.System.Data.DataColumn("MA", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMA)
            Me.columnNACHTRKZ = New Global.System.Data.DataColumn("NACHTRKZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNACHTRKZ)
            Me.columnTA = New Global.System.Data.DataColumn("TA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTA)
            Me.columnTB = New Global.System.Data.DataColumn("TB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTB)
            Me.columnTEXTSYST = New Global.System.Data.DataColumn("TEXTSYST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTEXTSYST)
            Me.columnAUFABFAK = New Global.System.Data.DataColumn("AUFABFAK", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUFABFAK)
            Me.columnAuftragsBearbeitungFelder = New Global.System.Data.DataColumn("AuftragsBearbeitungFelder", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAuftragsBearbeitungFelder)
            Me.columnHKZ = New Global.System.Data.DataColumn("HKZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHKZ)
            Me.columnLohnMinuten = New Global.System.Data.DataColumn("LohnMinuten", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLohnMinuten)
            Me.columnPreisProLohnMinute = New Global.System.Data.DataColumn("PreisProLohnMinute", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreisProLohnMinute)
            Me.columnPreisProStdDurchschnitt = New Global.System.Data.DataColumn("PreisProStdDurchschnitt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreisProStdDurchschnitt)
            Me.columnGemeinkosten = New Global.System.Data.DataColumn("Gemeinkosten", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGemeinkosten)
            Me.columnLohngebKosten = New Global.System.Data.DataColumn("LohngebKosten", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLohngebKosten)
            Me.columnArtikelNummer = New Global.System.Data.DataColumn("ArtikelNummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArtikelNummer)
            Me.columnBestellNummer = New Global.System.Data.DataColumn("BestellNummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBestellNummer)
            Me.columnMATCHCODE = New Global.System.Data.DataColumn("MATCHCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMATCHCODE)
            Me.columnSuchwort = New Global.System.Data.DataColumn("Suchwort", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuchwort)
            Me.columnMengeAufmass = New Global.System.Data.DataColumn("MengeAufmass", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMengeAufmass)
            Me.columnVonAufmassBlätter = New Global.System.Data.DataColumn("VonAufmassBlätter", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVonAufmassBlätter)
            Me.columnMengeLieferschein = New Global.System.Data.DataColumn("MengeLieferschein", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMengeLieferschein)
            Me.columnVonLieferschein = New Global.System.Data.DataColumn("VonLieferschein", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVonLieferschein)
            Me.columnDataNorm = New Global.System.Data.DataColumn("DataNorm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataNorm)
            Me.columnMulti = New Global.System.Data.DataColumn("Multi", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMulti)
            Me.columnStundenBetrag = New Global.System.Data.DataColumn("StundenBetrag", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStundenBetrag)
            Me.columnStundenAnzahl = New Global.System.Data.DataColumn("StundenAnzahl", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStundenAnzahl)
            Me.columnProzentZuAbschlag = New Global.System.Data.DataColumn("ProzentZuAbschlag", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProzentZuAbschlag)
            Me.columnLangtext = New Global.System.Data.DataColumn("Langtext", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLangtext)
            Me.columnArtikelAuswahl = New Global.System.Data.DataColumn("ArtikelAuswahl", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArtikelAuswahl)
            Me.columnZeilenTyp = New Global.System.Data.DataColumn("ZeilenTyp", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZeilenTyp)
            Me.columnVonLfdNr = New Global.System.Data.DataColumn("VonLfdNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVonLfdNr)
            Me.columnBisLfdNr = New Global.System.Data.DataColumn("BisLfdNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBisLfdNr)
            Me.columnPaketPreis = New Global.System.Data.DataColumn("PaketPreis", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaketPreis)
            Me.columnPaketPreisMat = New Global.System.Data.DataColumn("PaketPreisMat", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaketPreisMat)
            Me.columnPaketPreisLohn = New Global.System.Data.DataColumn("PaketPreisLohn", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaketPreisLohn)
            Me.columnPaketMenge = New Global.System.Data.DataColumn("PaketMenge", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaketMenge)
            Me.columnZuschlagAufLohnMatBeides = New Global.System.Data.DataColumn("ZuschlagAufLohnMatBeides", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZuschlagAufLohnMatBeides)
            Me.columnPreisInfoArt = New Global.System.Data.DataColumn("PreisInfoArt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreisInfoArt)
            Me.columnPreisInfoPreis = New Global.System.Data.DataColumn("PreisInfoPreis", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreisInfoPreis)
            Me.columnVonLfdZaehler = New Global.System.Data.DataColumn("VonLfdZaehler", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVonLfdZaehler)
            Me.columnBisLfdZaehler = New Global.System.Data.DataColumn("BisLfdZaehler", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBisLfdZaehler)
            Me.columnKennung = New Global.System.Data.DataColumn("Kennung", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKennung)
            Me.columnZuschlagNormAltEvtlKennung = New Global.System.Data.DataColumn("ZuschlagNormAltEvtlKennung", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZuschlagNormAltEvtlKennung)
            Me.columnKennungString = New Global.System.Data.DataColumn("KennungString", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKennungString)
            Me.columnKURZAN = New Global.System.Data.DataColumn("KURZAN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKURZAN)
            Me.columnOZ28 = New Global.System.Data.DataColumn("OZ28", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOZ28)
            Me.columnGaebEP = New Global.System.Data.DataColumn("GaebEP", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGaebEP)
            Me.columnGaebGB = New Global.System.Data.DataColumn("GaebGB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGaebGB)
            Me.columnZu_Material = New Global.System.Data.DataColumn("Zu_Material", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZu_Material)
            Me.columnZu_Lohn = New Global.System.Data.DataColumn("Zu_Lohn", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZu_Lohn)
            Me.columnOZ = New Global.System.Data.DataColumn("OZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOZ)
            Me.columnRechnungNummer = New Global.System.Data.DataColumn("RechnungNummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRechnungNummer)
            Me.columnZu_Fremd = New Global.System.Data.DataColumn("Zu_Fremd", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZu_Fremd)
            Me.columnZuschlagGruppe = New Global.System.Data.DataColumn("ZuschlagGruppe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZuschlagGruppe)
            Me.columnAuslösungProStd = New Global.System.Data.DataColumn("AuslösungProStd", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAuslösungProStd)
            Me.columnKalkIstOK = New Global.System.Data.DataColumn("KalkIstOK", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKalkIstOK)
            Me.columnAusblenden = New Global.System.Data.DataColumn("Ausblenden", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAusblenden)
            Me.columnChildsClosed = New Global.System.Data.DataColumn("ChildsClosed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildsClosed)
            Me.columnZugangLagerGebucht = New Global.System.Data.DataColumn("ZugangLagerGebucht", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZugangLagerGebucht)
            Me.columnAbgangLagerGebucht = New Global.System.Data.DataColumn("AbgangLagerGebucht", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAbgangLagerGebucht)
            Me.columnGAEB_FrMenge = New Global.System.Data.DataColumn("GAEB_FrMenge", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGAEB_FrMenge)
            Me.columnHatUnterPos = New Global.System.Data.DataColumn("HatUnterPos", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHatUnterPos)
            Me.columnLohnMinutenEigen = New Global.System.Data.DataColumn("LohnMinutenEigen", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLohnMinutenEigen)
            Me.columnLohnMinutenFremd = New Global.System.Data.DataColumn("LohnMinutenFremd", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLohnMinutenFremd)
            Me.columnMinutenWahl = New Global.System.Data.DataColumn("MinutenWahl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMinutenWahl)
            Me.columnZu_Lohn_EK = New Global.System.Data.DataColumn("Zu_Lohn_EK", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZu_Lohn_EK)
            Me.columnZu_Material_EK = New Global.System.Data.DataColumn("Zu_Material_EK", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZu_Material_EK)
            Me.columnZu_Fremd_EK = New Global.System.Data.DataColumn("Zu_Fremd_EK", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZu_Fremd_EK)
            Me.columnLfdNrTmp = New Global.System.Data.DataColumn("LfdNrTmp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLfdNrTmp)
            Me.columnTmpFormatZahl = New Global.System.Data.DataColumn("TmpFormatZahl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTmpFormatZahl)
            Me.columnLieferMontierenText = New Global.System.Data.DataColumn("LieferMontierenText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLieferMontierenText)
            Me.columnZeitmarke = New Global.System.Data.DataColumn("Zeitmarke", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZeitmarke)
            Me.columnPara35Anteil = New Global.System.Data.DataColumn("Para35Anteil", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPara35Anteil)
            Me.columnKalkManuellNichtOk = New Global.System.Data.DataColumn("KalkManuellNichtOk", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKalkManuellNichtOk)
            Me.columnBruttoPreis = New Global.System.Data.DataColumn("BruttoPreis", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBruttoPreis)
            Me.columnMWSTID = New Global.System.Data.DataColumn("MWSTID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMWSTID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnProgID, Me.columnID}, true))
            Me.columnProgID.AllowDBNull = false
            Me.columnProgID.MaxLength = 50
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnAuftragNr.AllowDBNull = false
            Me.columnAuftragNr.MaxLength = 10
            Me.columnLfdNummer.MaxLength = 12
            Me.columnUB.MaxLength = 2
            Me.columnAUSNR.MaxLength = 4
            Me.columnZZ3.MaxLength = 3
            Me.columnZZ4.MaxLength = 1
            Me.columnEINHEIT.MaxLength = 4
            Me.columnZEITANS.MaxLength = 10
            Me.columnKurz1.MaxLength = 70
            Me.columnKurz2.MaxLength = 70
            Me.columnKurz3.MaxLength = 70
            Me.columnKurz4.MaxLength = 70
            Me.columnKurz5.MaxLength = 70
            Me.columnKurz6.MaxLength = 70
            Me.columnKurz7.MaxLength = 70
            Me.columnKurz8.MaxLength = 70
            Me.columnKurz9.MaxLength = 70
            Me.columnPOSART1.MaxLength = 1
            Me.columnPOSART2.MaxLength = 1
            Me.columnGruppe.MaxLength = 1
            Me.columnLVGRART.MaxLength = 1
            Me.columnKENNWORT.MaxLength = 14
            Me.columnPosi.MaxLength = 1
            Me.columnSTLNR.MaxLength = 17
            Me.columnVN.MaxLength = 1
            Me.columnKNR1.MaxLength = 2
            Me.columnKNR2.MaxLength = 2
            Me.columnKNR3.MaxLength = 2
            Me.columnKNR4.MaxLength = 2
            Me.columnKNR5.MaxLength = 2
            Me.columnKNR6.MaxLength = 2
            Me.columnKNR7.MaxLength = 2
            Me.columnKNR8.MaxLength = 2
            Me.columnKNR9.MaxLength = 2
            Me.columnPOSTYP.MaxLength = 1
            Me.columnPOSSTAT.MaxLength = 1
            Me.columnZUSCHLAG.MaxLength = 1
            Me.columnWIEVOR.MaxLength = 1
            Me.columnKZFRMENG.MaxLength = 1
            Me.columnNACHTRKZ.MaxLength = 3
            Me.columnTA.MaxLength = 1
            Me.columnTB.MaxLength = 1
            Me.columnTEXTSYST.MaxLength = 1
            Me.columnAuftragsBearbeitungFelder.MaxLength = 1
            Me.columnHKZ.MaxLength = 4
            Me.columnArtikelNummer.MaxLength = 15
            Me.columnBestellNummer.MaxLength = 15
            Me.columnMATCHCODE.MaxLength = 15
            Me.columnSuchwort.MaxLength = 15
            Me.columnDataNorm.MaxLength = 1
            Me.columnLangtext.MaxLength = 2147483647
            Me.columnVonLfdNr.MaxLength = 12
            Me.columnBisLfdNr.MaxLength = 12
            Me.columnPreisInfoArt.MaxLength = 10
            Me.columnKennungString.MaxLength = 10
            Me.columnKURZAN.MaxLength = 55
            Me.columnOZ28.MaxLength = 15
            Me.columnOZ.MaxLength = 15
            Me.columnRechnungNummer.MaxLength = 10
            Me.columnZuschlagGruppe.MaxLength = 3
            Me.columnZugangLagerGebucht.MaxLength = 10
            Me.columnAbgangLagerGebucht.MaxLength = 10
            Me.columnMinutenWahl.MaxLength = 5
            Me.columnLieferMontierenText.MaxLength = 5
            Me.columnZeitmarke.ReadOnly = true
            Me.columnMWSTID.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewTMPAuftrag_Positionen_CFGExportRow() As TMPAuftrag_Positionen_CFGExportRow
            Return CType(Me.NewRow,TMPAuftrag_Positionen_CFGExportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TMPAuftrag_Positionen_CFGExportRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TMPAuftrag_Positionen_CFGExportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TMPAuftrag_Positionen_CFGExportRowChanged(Me, New TMPAuftrag_Positionen_CFGExportRowChangeEvent(CType(e.Row,TMPAuftrag_Positionen_CFGExportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TMPAuftrag_Positionen_CFGExportRowChanging(Me, New TMPAuftrag_Positionen_CFGExportRowChangeEvent(CType(e.Row,TMPAuftrag_Positionen_CFGExportRow), e.Action))
        End Sub
        
    End Class
    
End Class
