' Loads booking data for the List & Label print provider and supplies values for report functions.
' An order header from BestellKopf fills the order fields and three of the four shared address
' objects, objAdr1, objAdr3 and objAdr4. TeilbeträgeÜbergeben reads typed amount rows into
' net/gross totals and a placeholder object, then derives the combined totals from them. The
' Choose in the phone-contact function picks from those same address objects, so the header must
' be loaded before that function is evaluated. A fourth part registers the contract-data designer
' function with objLL. Option Compare Text makes the string comparisons here, including the Select
' Case on amount types, ignore case.
Option Compare Text
Imports combit.ListLabel25
Imports EvrovanDLL25.modLabelFunctions
Imports System
Imports EvrovanDLL25
Imports EvrovanDLL25.clsLL_Docs
Imports quatero.Druckengine.Buchungen
Imports EvrovanDLL25.clsAuftragsAdresse


Partial Public MustInherit Class clsBaseProjektRegieDatenProvider
    Inherits clsBaseLLDatenProvider
    Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten

#Region "Buchungsdaten"


    ''' <summary>
    ''' Datenprovider setzen (als Zielempfänger)
    ''' anhand der Vorgangsnummer aus der Tabelle Bestellungen
    ''' </summary>
    ''' <param name="Nummer">Vorgangsnummer</param>
    Public Overridable Sub SetBestellVorgangNr(ByVal Nummer As String)


        ' Loads the order header whose Nummer matches, with single quotes doubled so the value
        ' stays inside the SQL literal. Only the first row is used, and if there is none, every
        ' field keeps whatever value it had before.
        Dim objDS As DataSet = quatero.Basis.Datenbank.SqlConnect.OpenDataset(quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu(), "SELECT * FROM BestellKopf WHERE Nummer='" & Replace(Nummer, "'", "''") & "'")
        If objDS.Tables(0).Rows.Count > 0 Then
            With objDS.Tables(0).Rows(0)
                Konto = .Item("Konto").ToString
                Gegenkonto = .Item("Gegenkonto").ToString
                Sachbearbeiter = .Item("Sachbearbetier").ToString
                AuftragBemerkung = .Item("Bezeichnung").ToString
                ' A missing date becomes 1 January 1900 and goes through CStr, so fallback and
                ' real dates are both formatted in the current culture.
                If Not IsDBNull(.Item("Lieferdatum")) Then
                    BestellungLieferdatum = CStr(.Item("Lieferdatum"))
                Else
                    BestellungLieferdatum = CStr(DateSerial(1900, 1, 1))
                End If
                If Not IsDBNull(.Item("Bestelldatum")) Then
                    BestellungBestelldatum = CStr(.Item("Bestelldatum"))
                Else
                    BestellungBestelldatum = CStr(DateSerial(1900, 1, 1))
                End If
                If Not IsDBNull(.Item("Überwachungsdatum")) Then
                    BestellungÜberwachungsDatum = CStr(.Item("Überwachungsdatum"))
                Else
                    BestellungÜberwachungsDatum = CStr(DateSerial(1900, 1, 1))
                End If
                BestellungÜberwachungstext = .Item("Überwachungstext").ToString
                BestellungKommissionsNr = .Item("KommissionsNr").ToString
                BestellungBeschreibung = .Item("Bezeichnung").ToString
                BestellungDatenherkunft = .Item("Bestellinfo").ToString
                ' These address columns, unlike the dates, are not checked for DBNull, and CInt or
                ' CStr of DBNull throws, so an empty address column stops the method at that
                ' point.
                objAdr1.Nummer = CInt(.Item("KundenNummer"))
                objAdr1.Anrede = CStr(.Item("Anrede"))
                objAdr1.Suchname = CStr(.Item("Suchname"))
                objAdr1.Name1 = CStr(.Item("Name1"))
                objAdr1.Name2 = CStr(.Item("Name2"))
                objAdr1.Straße = CStr(.Item("Strasse"))
                objAdr1.PLZ = CStr(.Item("PLZ"))
                objAdr1.Ort = CStr(.Item("Ort"))
                ' CByte throws if Gruppe lies outside 0 to 255.
                objAdr1.SetAdrNummer(CByte(.Item("Gruppe")), CInt(.Item("KundenNummer")))
                ' objAdr3 takes the B_ columns and objAdr4 the L_ columns; objAdr2 is left
                ' unchanged by this method.
                objAdr3.Nummer = CInt(.Item("B_KundenNummer"))
                objAdr3.Anrede = CStr(.Item("B_Anrede"))
                objAdr3.Name1 = CStr(.Item("B_Name1"))
                objAdr3.Name2 = CStr(.Item("B_Name2"))
                objAdr3.Straße = CStr(.Item("B_Strasse"))
                objAdr3.PLZ = CStr(.Item("B_PLZ"))
                objAdr3.Ort = CStr(.Item("B_Ort"))
                objAdr3.SetAdrNummer(CByte(.Item("B_Gruppe")), CInt(.Item("B_KundenNummer")))
                objAdr4.Nummer = CInt(.Item("L_KundenNummer"))
                objAdr4.Anrede = CStr(.Item("L_Anrede"))
                objAdr4.Name1 = CStr(.Item("L_Name1"))
                objAdr4.Name2 = CStr(.Item("L_Name2"))
                objAdr4.Straße = CStr(.Item("L_Strasse"))
                objAdr4.PLZ = CStr(.Item("L_PLZ"))
                objAdr4.Ort = CStr(.Item("L_Ort"))
                objAdr4.SetAdrNummer(CByte(.Item("L_Gruppe")), CInt(.Item("L_KundenNummer")))
            End With
        End If

    End Sub

    ''' <summary>
    ''' QuellTabelle and FeldVorgangNr are placed into the SQL unquoted, so they must be valid table
    ''' and column names. Each row's Art routes its Wert into one total, and any unknown Art is
    ''' passed to objPH by name.
    ''' </summary>
    Public Sub TeilbeträgeÜbergeben(ByVal QuellTabelle As String, ByVal ProgID As String, ByVal FeldVorgangNr As String, ByVal AktVorgangNr As String, ByVal objPH As clsPlatzhalterErsetzen)
        ' These two are reset because the loop adds to them. The other totals are not reset, so an
        ' Art absent from the rows keeps its value from an earlier call.
        objPH.LohnBrutto = 0
        objPH.MaterialBrutto = 0
        Dim objDS As DataSet = quatero.Basis.Datenbank.SqlConnect.OpenDataset(quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu(), "SELECT Art,DruckWert,Wert FROM " & QuellTabelle & " WHERE ProgID='" & Replace(ProgID, "'", "''") & "' AND " & FeldVorgangNr & "='" & Replace(AktVorgangNr, "'", "''") & "'")
        Dim Row As DataRow
        For Each Row In objDS.Tables(0).Rows
            ' With Option Compare Text the Art match ignores case. DataRow column lookup also
            ' falls back to a case-insensitive name match, so "wert" finds the Wert column.
            Select Case Row("Art")
                Case "BetragFürSkonto_Brutto"
                    Gesamt_SkontoFähig_HW.Brutto = Row("Wert")
                Case "BetragFürSkonto_Brutto_DW"
                    Gesamt_SkontoFähig_DW.Brutto = Row("Wert")
                Case "BetragFürSkonto_Netto"
                    Gesamt_SkontoFähig_HW.Netto = Row("Wert")
                Case "BetragFürSkonto_Netto_DW"
                    Gesamt_SkontoFähig_DW.Netto = Row("Wert")
                Case "Druckwaehrung"
                    ' Only the print currency comes from DruckWert, while every other case reads
                    ' Wert.
                    Druckwährung = CStr(Row("Druckwert"))
                Case "Lohn_Brutto"
                    LohnGesamtHW_VorABRech.Brutto = Row("Wert")
                Case "Lohn_Brutto_DW"
                    LohnGesamtDW_VorABRech.Brutto = Row("Wert")
                Case "Lohn_Netto"
                    LohnGesamtHW_VorABRech.Netto = Row("wert")
                Case "Lohn_Netto_DW"
                    LohnGesamtDW_VorABRech.Netto = Row("Wert")
                Case "Material_Brutto"
                    MaterialGesamtHW_VorABRech.Brutto = Row("Wert")
                Case "Material_Netto"
                    MaterialGesamtHW_VorABRech.Netto = Row("Wert")
                Case "Material_Netto_DW"
                    MaterialGesamtDW_VorABRech.Netto = Row("Wert")
                Case "Material_Brutto_DW"
                    MaterialGesamtDW_VorABRech.Brutto = Row("Wert")
                Case "End_Fremd_Brutto"
                    FremdGesamtHW_NachABRech.Brutto = Row("Wert")
                Case "End_Fremd_Netto"
                    FremdGesamtHW_NachABRech.Netto = Row("Wert")
                Case "End_Material_Brutto"
                    MaterialGesamtHW_NachABRech.Brutto = Row("Wert")
                Case "End_Material_Netto"
                    MaterialGesamtHW_NachABRech.Netto = Row("Wert")
                Case "End_Lohn_Brutto"
                    ' Both End_Lohn_Brutto and End_Lohn_Brutto_DW write this same field, so the
                    ' one read later decides its value.
                    LohnGesamtDW_NachABRech.Brutto = Row("Wert")
                Case "End_Lohn_Netto"
                    LohnGesamtDW_NachABRech.Netto = Row("Wert")
                Case "End_RohstoffAnteil_Brutto_DW"
                    RohstoffAnteilDW.Brutto = Row("Wert")
                Case "End_RohstoffAnteil_Netto_DW"
                    RohstoffAnteilDW.Netto = Row("Wert")
                Case "RohstoffAnteil_Brutto"
                    RohstoffAnteilHW.Brutto = Row("Wert")
                Case "RohstoffAnteil_Netto"
                    RohstoffAnteilHW.Netto = Row("Wert")
                Case "End_Fremd_Netto_DW"
                    FremdGesamtDW_NachABRech.Netto = Row("Wert")
                Case "End_Fremd_Brutto_DW"
                    FremdGesamtDW_NachABRech.Brutto = Row("Wert")
                    ' Foreign and material gross amounts both accumulate into
                    ' objPH.MaterialBrutto. For example, a foreign amount of 100 and a material
                    ' amount of 50 give 150.
                    objPH.MaterialBrutto += Row("Wert")
                Case "End_Material_Brutto_DW"
                    MaterialGesamtDW_NachABRech.Brutto = Row("Wert")
                    objPH.MaterialBrutto += Row("Wert")
                Case "End_Material_Netto_DW"
                    MaterialGesamtDW_NachABRech.Netto = Row("Wert")
                Case "End_Lohn_Brutto_DW"
                    LohnGesamtDW_NachABRech.Brutto = Row("Wert")
                    ' Labour and hourly-wage gross amounts both accumulate into objPH.LohnBrutto.
                    objPH.LohnBrutto += Row("Wert")
                Case "End_Lohn_Netto_DW"
                    LohnGesamtDW_NachABRech.Netto = Row("Wert")
                Case "End_Stundenlohn_Brutto_DW"
                    StundenlohnGesamtDW_NachABRech.Brutto = Row("Wert")
                    objPH.LohnBrutto += Row("Wert")
                Case "End_Stundenlohn_Netto_DW"
                    StundenlohnGesamtDW_NachABRech.Netto = Row("Wert")
                ' "Sonder" and "Sonder_Brutto" set the same value, and the one read last wins.
                Case "Sonder", "Sonder_Brutto"
                    SonderleistungGesamtDW_NachABRech.Brutto = Row("Wert")
                Case "Sonder_Netto"
                    SonderleistungGesamtDW_NachABRech.Netto = Row("Wert")
                Case "Debi_Material"
                    DebiTeilbetrag_Material.Netto = Row("Wert")
                Case "Debi_Lohn"
                    DebiTeilbetrag_Lohn.Netto = Row("wert")
                Case "Debi_Fremd"
                    DebiTeilbetrag_Fremd.Netto = Row("wert")
                Case "Debi_Wartung"
                    DebiTeilbetrag_Wartung.Netto = Row("wert")
                Case "Debi_Sonderwartung"
                    DebiTeilbetrag_Sonderwartung.Netto = Row("wert")
                Case "Netto"
                    GesamtHW_NachABRech.Netto = Row("wert")
                Case "Brutto"
                    GesamtHW_NachABRech.Brutto = Row("wert")
                Case "Sicherheitseinbehalt_Netto"
                    objSicherheitseinbehalt.Netto = Row("wert")
                Case "Sicherheitseinbehalt_Brutto"
                    objSicherheitseinbehalt.Brutto = Row("wert")
                Case "Par35Anteil_Netto"
                    Par35AnteilHW_NachABRech.Netto = Row("wert")
                Case "Par35Anteil_Netto_DW"
                    Par35AnteilDW_NachABRech.Netto = Row("Wert")
                Case Else
                    ' Any other type is stored in the placeholder object under its own Art name,
                    ' after UtilDouble.NZ and then CStr.
                    objPH(CStr(Row("Art"))) = CStr(quatero.Basis.Datentypen.UtilDouble.NZ(Row("Wert")))
            End Select
        Next
        ' The totals before settlement are material plus labour only, with no rounding. For
        ' example, 100.004 plus 50 stays 150.004.
        GesamtDW_VorABRech.Netto = MaterialGesamtDW_VorABRech.Netto + LohnGesamtDW_VorABRech.Netto
        GesamtDW_VorABRech.Brutto = MaterialGesamtDW_VorABRech.Brutto + LohnGesamtDW_VorABRech.Brutto
        GesamtHW_VorABRech.Netto = MaterialGesamtHW_VorABRech.Netto + LohnGesamtHW_VorABRech.Netto
        GesamtHW_VorABRech.Brutto = MaterialGesamtHW_VorABRech.Brutto + LohnGesamtHW_VorABRech.Brutto
        ' The totals after settlement add labour, material and foreign amounts, then use
        ' SetNachkomma with 2 places. For example, 10.111 + 20.222 + 5 = 35.333 becomes 35.33.
        ' Hourly wage, special services and raw-material share are not part of this sum.
        GesamtDW_NachABRech.Netto = quatero.Basis.Datentypen.UtilDouble.SetNachkomma(LohnGesamtDW_NachABRech.Netto + MaterialGesamtDW_NachABRech.Netto + FremdGesamtDW_NachABRech.Netto, 2)
        GesamtDW_NachABRech.Brutto = quatero.Basis.Datentypen.UtilDouble.SetNachkomma(LohnGesamtDW_NachABRech.Brutto + MaterialGesamtDW_NachABRech.Brutto + FremdGesamtDW_NachABRech.Brutto, 2)
    End Sub


#End Region

#Region "FunkAdrTelefon"

    '##################################################################################
    'Adressen
    '##################################################################################       




    Private Sub AdrTelefonDetailsFunc_Evaluate(ByVal sender As Object, ByVal e As EvaluateFunctionEventArgs) Handles objAdrTelefonDetails.EvaluateFunction

        ' Handles evaluation of the phone-contact report function. Parameter1 picks address 1 to
        ' 4, Parameter2 is the phone row number, and Parameter3 is the Telefon column whose value
        ' is returned.
        Dim DS As DataSet

        'Wir haben hier ein Problem, wenn aus LL.LoadLayout() oder Loadtable bzw.
        'EvaluateVariblesandFunctions aufgerufen wird. Dann kann die 3. Funktion zu einer Exception führen
        'Grund unbekannt. Deshalb immer neue Connection aufbauen.
        Dim SQLCon As New System.Data.SqlClient.SqlConnection(quatero.Basis.Datenbank.SqlConnect.GetConnectionString())
        ' Parameter3 is left out of the debug text when it is Nothing.
        ProgVars.AddDebug(quatero.DebugOutput.TypDebugMeldungsArt.SuperDetail, "->AdrTelefonKontakt(" & e.Parameter1 & "," & e.Parameter2 & If(e.Parameter3 Is Nothing, "", "," & e.Parameter3) & ")")
        ' The connection is opened outside the Try, so a failure to connect reaches the List &
        ' Label caller instead of giving an empty result.
        SQLCon.Open()
        ' The result is first set to an empty string, so a failure caught below or a missing or
        ' null value returns "".
        e.ResultType = LlParamType.String
        e.ResultValue = ""
        'Wir müssen rausfinden, um welche Parameter es sich handelt und danach verfahren.
        Try
            ' Choose is 1-based: a Parameter1 outside 1 to 4 gives Nothing, and the AdrNummer
            ' access then throws and is caught, leaving "". The query always uses AdrGruppe=1,
            ' whatever the group of the chosen address.
            Dim objAdrTmp As clsBaseAdressenLLProvider
            'Ermittlung welche Adresse es ist.
            objAdrTmp = Choose(e.Parameter1, objAdr1, objAdr2, objAdr3, objAdr4)
            'Adresse ermitteln.
            'Bischer ist nur der Ansprechpartner möglich.
            DS = quatero.Basis.Datenbank.SqlConnect.OpenDataset(SQLCon, "SELECT * FROM Telefon WHERE AdrGruppe=1 AND AdrNummer=" & objAdrTmp.AdrNummer & " AND ZeilenNr=" & CLng(e.Parameter2))
            If DS.Tables(0).Rows.Count > 0 Then
                ' Parameter3 is used as a column name, so an unknown column throws and is caught,
                ' leaving "".
                If Not IsDBNull(DS.Tables(0).Rows(0).Item(e.Parameter3)) Then
                    e.ResultValue = DS.Tables(0).Rows(0).Item(e.Parameter3)
                End If
            End If
        Catch ex As Exception

        End Try
        ' The catch handles every error inside the Try, so the close and the closing debug line
        ' run once the connection has opened.
        SQLCon.Close()
        ProgVars.AddDebug(quatero.DebugOutput.TypDebugMeldungsArt.SuperDetail, "AdrTelefonKontakt->")
    End Sub
#End Region

#Region "Vertragsdaten"
    ''' <summary>
    ''' Builds the signature of the AnlageVertragsdaten function and registers it with objLL, which
    ''' lists it in the designer under the group quatero.
    ''' </summary>
    Private Sub AddAnlageVertragsdatenFunc()


        objAnlageVertragsdaten = New combit.ListLabel25.DesignerFunction
        With objAnlageVertragsdaten
            ' The first parameter names the contract value wanted. The second, optional one is the
            ' contract's position, such as 1 for the first contract.
            .MinimalParameters = 1 'Wieviele Parameter benötigt werden
            .MaximumParameters = 2
            .FunctionName = "AnlageVertragsdaten"
            .GroupName = "quatero"
            .ResultType = LlParamType.String
            .Parameter1.Description = "gewünschter Wert des Vertrags(Bezeichnung,Abschlußdatum,Enddatum,Vorher_anrufen,Bemerkung)"
            .Parameter1.Type = LlParamType.String
            .Parameter2.Description = "wievielten Vertrag(1,2,...)"
            .Parameter2.Type = LlParamType.Double

        End With
        ' After this Add, objLL.DesignerFunctions holds the definition, so layouts can call
        ' AnlageVertragsdaten.
        objLL.DesignerFunctions.Add(objAnlageVertragsdaten)
    End Sub
#End Region


End Class
