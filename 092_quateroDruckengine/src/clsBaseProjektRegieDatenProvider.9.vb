' Files a printed order document in the ELO debtor archive and supplies the address data that the
' report engine prints. ELOArchivieren finds the customer's register from objAdr1. It then uses
' AuftragStatus to pick both the keyword slot that receives SonstKey and the folder where the
' document is filed. The nested address class loads extra address fields from the Adressen and
' AdressenUserDef tables by group and number, builds the address block, and hands every field to
' the printer under its own prefix. SetAdrNummer has to run before DruckVariablenDefinieren, or
' the loaded fields still hold their defaults. Option Compare Text makes string comparisons in
' this file, such as the Prefix test, ignore case.
Option Compare Text

Imports Quatero.Elo
Imports Quatero.Elo.ELO
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.ProjektRegieauftrag.Basis

Partial Public MustInherit Class clsBaseProjektRegieDatenProvider
    Inherits clsBaseLLDatenProvider
    Implements IVorgangBuchungsdaten


    ''' <summary>
    ''' Shadows hides the base members of the same name, so code that reaches this object through
    ''' the base type still reads the base value and not these fields.
    ''' </summary>
    Public Shadows VorgangNr As String = ""
    Public Shadows strSonstKey As String = ""

    ''' <summary>
    ''' The return value is True whenever the method runs to the end, even when AuftragStatus
    ''' matches no case and nothing is tagged or filed. Exceptions from the ELO calls are not caught
    ''' here and reach the caller.
    ''' </summary>
    Private Function ELOArchivieren(objELO As Quatero.Elo.ELO, Optional PDFDateiname As String = Nothing) As Boolean
        ' A PDF is archived only when a file name is passed; leaving the argument out tags and
        ' files the document without adding a file.
        Dim blnPDFErzeugen As Boolean = IIf(PDFDateiname Is Nothing, False, True)
        Dim PDFDocumentname As String
        ' The register lookup uses the number, both name lines and the search name of objAdr1, so
        ' objAdr1 must be filled before this runs.
        Dim objELOKundenRegister As Quatero.Elo.ELO.ELOKundenRegisterType = objELO.GetRigisterZuKunde(objAdr1.Nummer, objAdr1.Name1, objAdr1.Name2, objAdr1.Suchname)
        If blnPDFErzeugen Then
            ' The file goes into the postbox before any tagging call. Each tagging call below also
            ' receives blnPDFErzeugen, so it knows whether a file was added.
            objELO.ELOObject.AddPostboxFile(PDFDateiname)
        End If
        PDFDocumentname = objELOKundenRegister.DocumentName
        ' Every case tags first and then files. Each case puts SonstKey into a different
        ' positional argument of Verschlagworten_Debitor, and DruckDatum is always the fourteenth.
        ' For example, Z_Los and Z_Tit use the sixth argument, Z_HauptAbschnitt the seventh,
        ' Z_ZwischenSumme the ninth, Z_Fremdleistung the tenth, Z_Abschnitt the twelfth, and
        ' Z_StundenLohn/Z_Zuschlag the thirteenth.
        Select Case AuftragStatus
            Case Z_Los
                'Re- und Im Fenster ""Schlussrechnung Erfassen; nur Deckblatt, Schlussbetrag
                objELO.Verschlagworten_Debitor(AuftragNr, PDFDocumentname, AuftragBemerkung, objAdr1.AdrNummer, "", SonstKey, "", "", "", "", "", "", "", DruckDatum, blnPDFErzeugen, ELOStruct.AblageortDebitor.Deckblatt)
                'Ablageort direkt im Deckblattverzeichnis
                objELO.Ablegen_Debitor(ELOStruct.AblageortDebitor.Deckblatt, objELOKundenRegister.Register, "")
            Case Z_Fremdleistung
                'Re- und LA  Fenster "Fremdleistungen Erfassen"
                objELO.Verschlagworten_Debitor(AuftragNr, PDFDocumentname, AuftragBemerkung, objAdr1.AdrNummer, "", "", "", "", "", SonstKey, "", "", "", DruckDatum, blnPDFErzeugen, ELOStruct.AblageortDebitor.Fremd_Lohn)
                'Ablageort im Ordner Fremdleistungen.Block1
                objELO.Ablegen_Debitor(ELOStruct.AblageortDebitor.Fremd_Lohn, objELOKundenRegister.Register, "")
            Case Z_ZwischenSumme
                'Re- und LA  Fenster "AbrechnungsRechnung erfassen"
                objELO.Verschlagworten_Debitor(AuftragNr, PDFDocumentname, AuftragBemerkung, objAdr1.AdrNummer, "", "", "", "", SonstKey, "", "", "", "", DruckDatum, blnPDFErzeugen, ELOStruct.AblageortDebitor.Regielohn)
                'Ablageort im Ordner Regielohn und Material.Block1
                objELO.Ablegen_Debitor(ELOStruct.AblageortDebitor.Regielohn, objELOKundenRegister.Register, "")
            Case Z_StundenLohn, Z_Zuschlag
                'Re- und LA  Fenster " Rechnung Erfassen"
                'Ablageort als letzte Rechnung im Block des jeweiligen Datums
                objELO.Verschlagworten_Debitor(AuftragNr, PDFDocumentname, AuftragBemerkung, objAdr1.AdrNummer, "", "", "", "", "", "", "", "", SonstKey, DruckDatum, blnPDFErzeugen, ELOStruct.AblageortDebitor.Lohn_Stunden)
                ' Only this case passes a third argument to Ablegen_Debitor: the four-digit year
                ' of DruckDatum as text. All other cases pass an empty string.
                objELO.Ablegen_Debitor(ELOStruct.AblageortDebitor.Lohn_Stunden, objELOKundenRegister.Register, Format(DruckDatum, "yyyy"))
            Case Z_Tit
                'Re- und LA  Fenster "Auftragserfassung"
                objELO.Verschlagworten_Debitor(AuftragNr, PDFDocumentname, AuftragBemerkung, objAdr1.AdrNummer, "", SonstKey, "", "", "", "", "", "", "", DruckDatum, blnPDFErzeugen, ELOStruct.AblageortDebitor.Lohn_Stunden)
                'Ablageort im Ordner mehrere Aufträge.Block1
                objELO.Ablegen_Debitor(ELOStruct.AblageortDebitor.mehrere_Auftraege, objELOKundenRegister.Register, "")
            Case Z_HauptAbschnitt
                'Re- und LA  Fenster " Hauptabschnitt erfassen"
                'Ablageort im Ordner Hauptabschnitte.Block1
                objELO.Verschlagworten_Debitor(AuftragNr, PDFDocumentname, AuftragBemerkung, objAdr1.AdrNummer, "", "", SonstKey, "", "", "", "", "", "", DruckDatum, blnPDFErzeugen, ELOStruct.AblageortDebitor.Hauptabschnitt)
                objELO.Ablegen_Debitor(ELOStruct.AblageortDebitor.Hauptabschnitt, objELOKundenRegister.Register, "")
            Case Z_Abschnitt
                'Re- und LA  Fenster " Abschnitt einfügen"
                objELO.Verschlagworten_Debitor(AuftragNr, PDFDocumentname, AuftragBemerkung, objAdr1.AdrNummer, "", "", "", "", "", "", "", SonstKey, "", DruckDatum, blnPDFErzeugen, ELOStruct.AblageortDebitor.Bau)
                'Ablageort im Ordner Bau.Block1
                objELO.Ablegen_Debitor(ELOStruct.AblageortDebitor.Bau, objELOKundenRegister.Register, "")
        End Select
        ELOArchivieren = True
    End Function

    ''' <summary>
    ''' Address provider for a single address. It is created with a prefix that becomes the first
    ''' part of every print variable name and that also picks the branch in
    ''' AdresseAnschriftAufbauen.
    ''' </summary>
    Protected Class clsRegieAdrDaten
        Inherits clsBaseAdressenLLProvider

        Public Overrides Function AdresseAnschriftAufbauen() As String
            Try
                ' Only the prefix "Adresse1" (in any letter case) uses the ZuHändenDrucken
                ' property and the real Name3. Any other prefix reads the flag from the
                ' ZuHändenDrucken column of objAdrRow and passes a fixed text in place of Name3.
                If Prefix = "Adresse1" Then
                    AdresseAnschriftAufbauen = Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.AdresseAnschriftAufbauen(AdrGruppe, AdrNummer, Anrede, Name1, Name2, IIf(ZuHändenDrucken, Me.zuHänden, ""), Straße, PLZ, Ort, VertretenDurch, LandBezeichnung, Land, Name3)
                Else
                    ' IIf evaluates both of its branches, and the column value has to convert to
                    ' Boolean. A missing column or a value that cannot convert raises an
                    ' exception, which the Catch below turns into the base result.
                    AdresseAnschriftAufbauen = Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.AdresseAnschriftAufbauen(AdrGruppe, AdrNummer, Anrede, Name1, Name2, IIf(objAdrRow("ZuHändenDrucken"), Me.zuHänden, ""), Straße, PLZ, Ort, VertretenDurch, LandBezeichnung, Land, "Name 3 aus Adresse übernehmen")
                End If
            Catch ex As Exception
                ' If building the block fails in either branch, the base class's own address block
                ' is returned, so the caller still gets text and no exception.
                AdresseAnschriftAufbauen = MyBase.AdresseAnschriftAufbauen
            End Try
        End Function

        ''' <summary>
        ''' Defaults to True, so the attention line is printed for "Adresse1" unless a caller turns
        ''' it off.
        ''' </summary>
        Public Property ZuHändenDrucken As Boolean = True
        Public Property Bemerkung As String = ""
        Public Property ExterneBemerkungRegie As String = ""
        Public Property Sonderbemerkung As String = ""

        Public Overrides Sub DruckVariablenDefinieren(DruckEmpfänger As Interfaces.IVariablenÜbergabe, DesignModus As Boolean)
            ' Variable names take the form Prefix.Field; for example, the prefix "Adresse1" gives
            ' "Adresse1.Name1". Two providers with different prefixes can therefore feed the same
            ' report without their names clashing.
            Dim strVarPräfix As String = Prefix & "."
            'Druckvariablen an den Drucker übergeben.
            DruckEmpfänger.SetVariable(strVarPräfix & "Anrede", Anrede, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "BankKontoNummer", BankKontoNummer, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "Bankname", Bankname, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "Bearbeiter", Bearbeiter, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "Bemerkung", Bemerkung, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "BLZ", BLZ, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "Briefanrede", Briefanrede, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "eMail", eMail, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "ExterneBemerkung", ExterneBemerkung, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "ExterneBemerkungRegie", ExterneBemerkungRegie, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "Fax", Fax, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "FibuKontonummer", FibuKontonummer, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "GegenKonto", GegenKonto, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "Handy", Handy, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "InterneBemerkung", InterneBemerkung, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "Land", Land, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "LandBezeichnung", LandBezeichnung, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "Name1", Name1, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "Name2", Name2, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "Name3", Name3, "", True, False)
            ' The constructor sets AdrNummerAlsText to True, so Nummer is passed as a string
            ' unless a caller resets the flag afterwards.
            If AdrNummerAlsText Then
                DruckEmpfänger.SetVariable(strVarPräfix & "Nummer", CStr(Nummer), "", True, False)
            Else
                DruckEmpfänger.SetVariable(strVarPräfix & "Nummer", Nummer, "", True, False)
            End If
            DruckEmpfänger.SetVariable(strVarPräfix & "Ort", Ort, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "PLZ", PLZ, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "Straße", Straße, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "Suchname", Suchname, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "Telefon", Telefon, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "UserDef01", Userdef01, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "UserDef02", Userdef02, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "UserDef03", UserDef03, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "UserDef04", UserDef04, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "UserDef05", UserDef05, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "UserDef06", UserDef06, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "UserDef07", UserDef07, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "UserDef08", UserDef08, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "UserDef09", UserDef09, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "UserDef10", UserDef10, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "UserDef11", UserDef11, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "UserDef12", UserDef12, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "VertretenDurch", VertretenDurch, "", True, False)
            DruckEmpfänger.SetVariable(strVarPräfix & "zuHänden", zuHänden, "", True, False)
        End Sub
        ''' <summary>
        ''' Name1, Name2, the search name and the number are not read here; this method fills in the
        ''' remaining address fields. Group and number are stored even when no address row exists,
        ''' and in that case the method returns False and leaves the other fields as they were.
        ''' </summary>
        Public Overloads Function SetAdrNummer(ByVal Gruppe As Byte, ByVal Nummer As Integer) As Boolean
            'Für Regieauftrag: Adressdaten (Nummer, Suchname,Name1, Name2) aus Auftrag übernehmen

            AdrGruppe = Gruppe
            AdrNummer = Nummer
            'Zusatzdaten aus Debitoren-Archiv-Web holen
            Dim AdrDS As DataSet = SqlConnect.OpenDataset(GetSqlConNeu, "SELECT * FROM Adressen WHERE Gruppe=" & Gruppe & " AND Nummer=" & Nummer)
            If AdrDS.Tables(0).Rows.Count > 0 Then
                Dim CurADR As DataRow = AdrDS.Tables(0).Rows(0)   'Adresstabelle
                Bemerkung = CurADR.Item("Bemerkung").ToString
                Sonderbemerkung = CurADR.Item("Sonderbemerkung").ToString
                Land = CurADR.Item("Land").ToString
                Fax = CurADR.Item("Fax").ToString
                GegenKonto = CurADR.Item("Gegenkonto").ToString
                FibuKontonummer = CurADR.Item("FibuKontonummer").ToString
                Bearbeiter = CurADR.Item("Bearbeiter").ToString
                BLZ = CurADR.Item("BLZ").ToString
                BankKontoNummer = CurADR.Item("Bankkontonummer").ToString
                Bankname = CurADR.Item("Bankname").ToString
                ' This reads the column "Bankeinzung". CBool throws on a DBNull value, and nothing
                ' in this method catches it.
                Bankeinzug = CBool(CurADR.Item("Bankeinzung"))
                BankeinzugNurWartungsrechnung = CBool(CurADR.Item("BankeinzugNurWartungsrechnung"))
                Handy = CurADR.Item("Handy").ToString
                eMail = CurADR.Item("eMail").ToString
                Briefanrede = CurADR.Item("Briefanrede").ToString
                CurADR = Nothing
                ' The DataSet is cleared and then replaced by the result of the second query,
                ' which searches the user-defined table by AdrGruppe/AdrNummer rather than by
                ' Gruppe/Nummer.
                AdrDS.Clear()
                'USERDEF Daten holen
                AdrDS = SqlConnect.OpenDataset(GetSqlConNeu, "SELECT * FROM AdressenUserDef WHERE AdrGruppe=" & Gruppe & " AND AdrNummer=" & Nummer)
                ' When no user-defined row exists, UserDef01–UserDef12 keep their earlier values,
                ' and the method still returns True.
                If AdrDS.Tables(0).Rows.Count > 0 Then
                    Dim CurUserDef As DataRow = AdrDS.Tables(0).Rows(0)
                    ' Column names Userdef1 to Userdef12 have no leading zero, while the
                    ' properties use two digits, for example Userdef9 goes into UserDef09.
                    Userdef01 = CurUserDef.Item("Userdef1").ToString
                    Userdef02 = CurUserDef.Item("Userdef2").ToString
                    UserDef03 = CurUserDef.Item("Userdef3").ToString
                    UserDef04 = CurUserDef.Item("Userdef4").ToString
                    UserDef05 = CurUserDef.Item("Userdef5").ToString
                    UserDef06 = CurUserDef.Item("Userdef6").ToString
                    UserDef07 = CurUserDef.Item("Userdef7").ToString
                    UserDef08 = CurUserDef.Item("Userdef8").ToString
                    UserDef09 = CurUserDef.Item("Userdef9").ToString
                    UserDef10 = CurUserDef.Item("Userdef10").ToString
                    UserDef11 = CurUserDef.Item("Userdef11").ToString
                    UserDef12 = CurUserDef.Item("Userdef12").ToString
                    CurUserDef = Nothing
                End If
                SetAdrNummer = True
            Else
                SetAdrNummer = False
            End If
        End Function
        ''' <summary>
        ''' The prefix has to be given at construction time, because both the print variable names
        ''' and the "Adresse1" branch in AdresseAnschriftAufbauen depend on it.
        ''' </summary>
        Public Sub New(Prefix As String)
            MyBase.New()
            Me.Prefix = Prefix
            'Macht sonst bei der Vorgabe für die Anschriftformatierung Pobleme!
            AdrNummerAlsText = True
        End Sub
    End Class
End Class
