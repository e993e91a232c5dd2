' Holds the base part of the order class: the enumerations and constants for document statuses,
' line kinds, hierarchy levels, address groups and position marks, and the bit tests that read
' those marks. Around them sit helpers that build a printable address from a template and the
' address tables, and check whether order, invoice and credit numbers exist. Others create
' late-bound COM helpers and hand them database connections, recognise GAEB exchange files and
' their phase, and keep a per-order sub-position counter. It also caches status texts and writes
' print dates and amounts into the project table. Several enum members and constants share a
' number.
Option Strict Off
Option Explicit On

Imports Quatero.Basis.Vorgaben
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datentypen

Imports System.Math

Public Class evrovanProjektauftrag

    ''' <summary>
    ''' Placeholder tags of the address template used by AdresseAnschriftAufbauen.
    ''' </summary>
    Private Const cAnrede As String = "<Anrede>"
    Private Const cName3 As String = "<Name3>"
    Private Const cVertretenDurch As String = "<VertretenDurch>"

    ''' <summary>
    ''' Cache of status texts keyed by "K" plus the status number. It is filled by
    ''' LoadAuftragStatusTexte or one entry at a time by GetAuftragStatusText, and it is shared by
    ''' all users of the class.
    ''' </summary>
    Private Shared Property AuftragStatusText As Collection
    Private Shared Property AuftragBearbeitungsStatusText As Collection

    Public Const cMaterialDrucken As Short = 8
    Public Const cLohnDrucken As Short = 16
    Public Const cMaterialLohnDrucken As Short = 4

    'Projekt oder Regieauftrag
    Public Enum TypAuftragStatus
        ''' <summary>
        ''' Project statuses run from 10 to 80 in steps of ten, Regie kinds from 0 to 11. Several
        ''' names share a number: RegieGarantie, MinStatus and StatusBlankett are all 10, and
        ''' RegieAngebot, MinRegieStatus and StatusNichtFestgelegt are 0. A Select Case over these
        ''' values therefore takes the first Case that lists the number, whichever name the caller
        ''' used.
        ''' </summary>
        StatusNichtFestgelegt = 0
        MinStatus = 10
        StatusBlankett = 10
        StatusAngebot = 20
        StatusMaterialBedarf = 30
        StatusAuftragBestätigung = 40
        StatusLieferschein = 50
        StatusAbschlagRechnung = 60
        StatusSchlußRechnung = 70
        StatusGutschrift = 80
        MaxStatus = 80
        MinRegieStatus = 0
        RegieAngebot = 0
        RegieRechnung = 1
        RegieLieferschein = 2
        RegieSammelrechnung = 3
        RegieGutschrift = 4
        RegieArbeitsauftrag = 5
        RegieWartungsauftrag = 6
        RegieWartungsrechnung = 7
        RegieAuftrag = 8
        RegieKulanz = 9
        RegieGarantie = 10
        RegieStorno = 11
        MaxRegieStatus = 8
        ' Further Regie documents, numbered after RegieStorno.
        Teilrechnung = 12
        Wartungsgutschrift = 13
        AuftragAnzahlung = 14
        Werbemittel = 15
        Archiv = 16
        ' A project's settlement offer and a declined offer, which the print engine's posting asks
        ' about.
        Abrechnungsangebot = 17
        Angebotsabsage = 18
        ' Project counterparts of Regie documents for printing, continuing the steps of 10.
        ProjektArbeitsauftrag = 90
        ProjektSammelrechnung = 100
        ProjektWartungsauftrag = 110
        ProjektWartungsrechnung = 120
        ' Processing states of a Regie order.
        Eingabe = 201
        Druck = 202
        ArtikelBestellen = 203
        Teillieferung = 204
        AGegegangen = 205
        Fertig = 206
        Abgabe = 207
        Abgabe_Gesendet = 208
        ' Kinds of a Regie order (Art).
        ungebuchter_Festauftrag = 301
        gebuchter_Festauftrag = 302
        gebuchter_Spontanauftrag = 303
        Pinnwand_Auftrag = 304
        ' States of the project order's position tables: the search and time lists, the
        ' deletion and temporary copies, and lines lent or sold as sub positions.
        StatusSuche = 1001
        StatusStunden = 1002
        PosLöschung = 1003
        PosTemp = 1004
        StatusÜberlassungAsUnterpos = 1005
        StatusVerkaufAsUnterpos = 1006
    End Enum

    Public Shared Function StatusInDebitorenBuchen(ByVal AStatus As TypAuftragStatus)
        ' True for the listed project and Regie invoice and credit kinds, False for all others. No
        ' return type is declared, so the Boolean comes back as Object.
        Select Case AStatus
            Case _
                TypAuftragStatus.StatusAbschlagRechnung, _
                    TypAuftragStatus.StatusGutschrift, _
                    TypAuftragStatus.StatusSchlußRechnung, _
                    TypAuftragStatus.RegieWartungsrechnung, TypAuftragStatus.RegieSammelrechnung, _
                    TypAuftragStatus.RegieRechnung, TypAuftragStatus.RegieGutschrift
                Return True
        End Select
        Return False
    End Function

    Public Function ABRechnungenZuAuftrag(ByVal AuftragNr As String) As String
        Dim Res As String = ""
        ' Lists the invoice numbers booked as Abschlagrechnung for the order, joined by ", ": rows
        ' R1 and R2 give "R1, R2", and no rows give "". The query runs on SqlConnect's default
        ' connection.
        Dim ds As DataTable = SqlConnect.OpenDataset("SELECT * FROM DebiVerw_Buchungen WHERE VorgNr='" & AuftragNr.Replace("'", "''") & "' AND KontoEvrovan='Abschlagrechnung'").Tables(0)
        For Each Dr As DataRow In ds.Rows
            Res = Res & Dr.Item("RechNr") & ", "
        Next
        If Res <> "" Then
            Return Left(Res, Len(Res) - 2)
        Else
            Return ""
        End If
    End Function

    Public Shared Function AdresseAnschriftAufbauen(ByVal AdrGruppe As Byte, ByVal AdrNummer As Integer, ByVal Anrede As String, _
       ByVal Name1 As String, ByVal Name2 As String, ByVal ZuHänden As String, _
       ByVal Straße As String, ByVal PLZ As String, ByVal Ort As String, _
       ByVal VertretenDurch As String, ByVal LandBezeichnung As String, ByVal Land As String, Optional ByVal Name3 As String = "Name 3 aus Adresse übernehmen") As String
        ' The built-in template has one placeholder per line and an empty line before PLZ and Ort.
        ' It is written back as the stored default whenever the stored template is blank.
        Dim OrginalAnschriftFormat As String = "<VertretenDurch>" & vbNewLine & "<Anrede>" & vbNewLine & "<Name1>" & vbNewLine & "<Name2>" & vbNewLine & "<Name3>" & vbNewLine & "<ZuHänden>" & vbNewLine & "<Strasse>" & vbNewLine & vbNewLine & "<PLZ> <Ort>" & vbNewLine & "<Landbezeichnung-D>"
        Dim AnschriftFormat As String = VorgabeStr.GetVorgabewert("Druck_AnschriftFormat", OrginalAnschriftFormat)
        ' The representative's line has its own template, whose <Vertreten> tag later receives the
        ' name.
        Dim VertreterTextFormat As String = VorgabeStr.GetVorgabewert("Druck_VertretenDurch", "<Vertreten>" & vbNewLine & "vertreten durch")
        If Trim(AnschriftFormat) = "" Then
            VorgabeStr.SaveVorgabewert("Druck_AnschriftFormat", OrginalAnschriftFormat)
            AnschriftFormat = OrginalAnschriftFormat
        End If

        Dim i As Integer
        Dim TempStr As String

        ' Each non-empty value replaces its tag. An empty one removes the tag together with a
        ' following line break, or else with a following space, or else alone, so no blank line or
        ' stray space is left behind.
        For Each AnsArray As Object In New String()() {New String() {"Anrede", Anrede}, New String() {"Name1", Name1}, New String() {"Name2", Name2}, New String() {"ZuHänden", ZuHänden}, New String() {"Strasse", Straße}}
            If Trim(AnsArray(1)) <> "" Then
                AnschriftFormat = Replace(AnschriftFormat, "<" & AnsArray(0) & ">", AnsArray(1))
            Else
                AnschriftFormat = Replace(AnschriftFormat, "<" & AnsArray(0) & ">" & vbNewLine, "")
                AnschriftFormat = Replace(AnschriftFormat, "<" & AnsArray(0) & "> ", "")
                AnschriftFormat = Replace(AnschriftFormat, "<" & AnsArray(0) & ">", "")
            End If
        Next
        ' The default argument is a marker: with it, <Name3> stays in the template for the column
        ' fill from the address row at the end.
        If Name3 = "Name 3 aus Adresse übernehmen" Then
        Else
            If Trim(Name3) = "" Then
                AnschriftFormat = Replace(AnschriftFormat, "<Name3>" & vbNewLine, "")
                AnschriftFormat = Replace(AnschriftFormat, "<Name3> ", "")
                AnschriftFormat = Replace(AnschriftFormat, cName3, "")
            Else
                AnschriftFormat = Replace(AnschriftFormat, cName3, Name3)
            End If
        End If
        If Trim(VertretenDurch) <> "" Then
            AnschriftFormat = Replace(AnschriftFormat, cVertretenDurch, Replace(VertreterTextFormat, "<Vertreten>", VertretenDurch))
        Else
            AnschriftFormat = Replace(AnschriftFormat, "<VertretenDurch>" & vbNewLine, "")
            AnschriftFormat = Replace(AnschriftFormat, "<VertretenDurch> ", "")
            AnschriftFormat = Replace(AnschriftFormat, cVertretenDurch, "")
        End If
        Dim LandPLZStr As String
        LandPLZStr = ""
        Dim LandTempStr As String
        ' With a <Landbezeichnung...> tag, the PLZ is written bare and the country name goes into
        ' that tag. The form <Landbezeichnung-XX> shows the name only when Land differs from XX.
        ' With the default template's "-D", Land "D" drops it and Land "A" prints LandBezeichnung.
        If InStr(AnschriftFormat, "<Landbezeichnung") > 0 Then
            'Wenn <Landbezeichnung> im Format enthalten
            AnschriftFormat = Replace(AnschriftFormat, "<PLZ>", PLZ)
            LandTempStr = LandBezeichnung
            i = InStr(AnschriftFormat, "<Landbezeichnung-")
            If i > 0 Then
                TempStr = AnschriftFormat
                ' 17 is the length of "<Landbezeichnung-", so TempStr starts right after the
                ' hyphen. The code after it, as cut by UtilString.CutBeforeChar, is compared with
                ' Land.
                TempStr = Mid(TempStr, i + 17, Len(TempStr))
                TempStr = UtilString.CutBeforeChar(TempStr, ">", "l")
                If TempStr <> Land Then
                    AnschriftFormat = Replace(AnschriftFormat, "<Landbezeichnung-" & TempStr & ">", LandTempStr)
                Else
                    AnschriftFormat = Replace(AnschriftFormat, "<Landbezeichnung-" & TempStr & ">", "")
                End If
            Else
                AnschriftFormat = Replace(AnschriftFormat, "<Landbezeichnung>", LandTempStr)
            End If
        Else
            ' Without a country tag, the country prefixes the PLZ as "Land-", unless it is empty
            ' or "D". Example: Land "A" and PLZ "1010" give "A-1010".
            If Land <> "" Then
                If Land <> "D" Then
                    LandPLZStr = Land & "-"
                End If
            End If
            LandPLZStr = LandPLZStr & PLZ
            If LandPLZStr = "" Then
                AnschriftFormat = Replace(AnschriftFormat, "<PLZ>", "")
            Else
                AnschriftFormat = Replace(AnschriftFormat, "<PLZ>", LandPLZStr)
            End If
        End If
        AnschriftFormat = Replace(AnschriftFormat, "<Ort>", Ort)
        ' Any tag still left that names a column of the address row, and then of its user-defined
        ' row, is filled from the database. Group and number are placed into the SQL as numbers.
        AnschriftFormat = SelectFelderErsetzen(AnschriftFormat, "SELECT * FROM Adressen WHERE Gruppe=" & AdrGruppe & " AND Nummer=" & AdrNummer, "SELECT TOP 1 * FROM Adressen")
        AnschriftFormat = SelectFelderErsetzen(AnschriftFormat, "SELECT * FROM AdressenUserDef WHERE AdrGruppe=" & AdrGruppe & " AND AdrNummer=" & AdrNummer, "SELECT TOP 1 * FROM AdressenUserDef")
        Return AnschriftFormat
    End Function

    Private Shared Function SelectFelderErsetzen(ByVal st As String, ByVal SelectString As String, ByVal SelectStringTop1 As String) As String
        Dim DS As DataSet
        Dim RecCountVorhanden As Boolean

        ' When the keyed query finds no row, the row from SelectStringTop1 is used in its place.
        ' One of the two must return a row, since Rows(0) is read directly.
        DS = SqlConnect.OpenDataset(SelectString)
        RecCountVorhanden = DS.Tables(0).Rows.Count > 0
        If Not RecCountVorhanden Then
            DS = SqlConnect.OpenDataset(SelectStringTop1)
        End If
        For Each c As DataColumn In DS.Tables(0).Columns
            ' A blank value removes only the tag that ends a line; a blank tag elsewhere in a line
            ' stays in the text.
            If Trim(DS.Tables(0).Rows(0).Item(c.ColumnName).ToString) <> "" Then
                st = Replace(st, "<" & c.ColumnName & ">", DS.Tables(0).Rows(0).Item(c.ColumnName).ToString)
            Else
                st = Replace(st, "<" & c.ColumnName & ">" & vbNewLine, "")
            End If
        Next
        Return st
    End Function

    ''' <summary>
    ''' Verdoppelt Hochkommas, damit ein Wert als SQL-Textliteral eingesetzt werden kann.
    ''' </summary>
    Private Shared Function SqlText(ByVal Wert As String) As String
        Return Replace(Wert, "'", "''")
    End Function

    Public Shared Function ExistsRechnungsNummer(ByVal AuftragNr As String, ByVal RechnungNr As String) As Boolean
        Dim ds As DataTable

        ' An empty AuftragNr makes the ''='' test true, so the number is then searched across all
        ' orders. The final-invoice number in Auftrag is checked first, then the instalment
        ' invoices.
        ds = SqlConnect.OpenDataset("SELECT * FROM Auftrag WHERE (AuftragNr='" & SqlText(AuftragNr) & "' OR ''='" & SqlText(AuftragNr) & "') AND RechnungNr='" & SqlText(RechnungNr) & "'").Tables(0)
        If ds.Rows.Count > 0 Then
            Return True
        End If
        ds = SqlConnect.OpenDataset("SELECT * FROM Auftrag_Rechnungen WHERE (Rechnung_AuftragNr='" & SqlText(AuftragNr) & "' OR ''='" & SqlText(AuftragNr) & "') AND RechnungNr='" & SqlText(RechnungNr) & "'").Tables(0)
        Return ds.Rows.Count > 0
    End Function

    Public Shared Function ExistsGutschriftsNummer(ByVal AuftragNr As String, ByVal GutschriftNr As String) As Boolean
        Dim ds As DataTable

        ' Same empty-order rule as ExistsRechnungsNummer, applied to credit notes.
        ds = SqlConnect.OpenDataset("SELECT * FROM Auftrag_Gutschriften WHERE (Gutschrift_AuftragNr='" & SqlText(AuftragNr) & "' OR ''='" & SqlText(AuftragNr) & "') AND GutschriftNr='" & SqlText(GutschriftNr) & "'").Tables(0)
        Return ds.Rows.Count > 0
    End Function

    Public Shared Function LoadExcelExportOCX()
        ' Creates the helper late-bound through its ProgID, so its members are resolved at run
        ' time, then hands it the database connections. Creation errors reach the caller.
        Dim objLB = CreateObject("sykautil.clsExcelCFG")
        SetSQLGruppenEVROVANUtil(objLB)
        Return objLB
    End Function

    Public Shared Function LoadAuftragDruckpreisVorschauOCX()
        Try
            ' Unlike the other loaders, a failure here is shown in a message box and Nothing is
            ' returned. The object also receives the local program path and the data path.
            Dim objLB = CreateObject("sykautil.clsAuftragDruckpreisAnzeige")
            SetSQLGruppenEVROVANUtil(objLB)
            objLB.LokalerPfad = App.ProgPfad.LokalerPfad
            objLB.Datenverzeichnis = App.ProgPfad.DatenPfad
            Return objLB
        Catch Err As Exception
            MsgBox(Err.Message)
            Return Nothing
        End Try
    End Function

    Public Shared Function LoadGaebOCX()
        Dim GAEBOBJ = CreateObject("sykautil.GAEB2000")
        SetSQLGruppenEVROVANUtil(GAEBOBJ)
        Return GAEBOBJ
    End Function

    Public Shared Function LoadGaebErzeugenOCX()
        ' Besides the connections, the object receives the program ID and the setting that several
        ' offers per order are possible.
        Dim GAEBOBJ = CreateObject("sykautil.clsGAEBErzeugung")
        SetSQLGruppenEVROVANUtil(GAEBOBJ)
        GAEBOBJ.ProgID = App.Globals.ProgID
        GAEBOBJ.MehrereAngeboteMoeglich = True
        Return GAEBOBJ
    End Function

    Public Shared Function LoadHStufenWahlOCX()
        Dim HStufenWahlObj = CreateObject("sykautil.clsAuftragHStufenAuswahl")
        SetSQLGruppenEVROVANUtil(HStufenWahlObj)
        Return HStufenWahlObj
    End Function

    Public Shared Function LoadEvrovanEdit()
        Dim EvrovanED = CreateObject("sykaedit.Application")
        SetSQLGruppenEVROVANUtil(EvrovanED)
        Return EvrovanED
    End Function

    Public Shared Sub SetSQLGruppenEVROVANUtil(ByVal o As Object)
        ' Reads the ODBC connection string from the registry section numbered by
        ' cAuftragAdrGruppe_Lieferadresse (15) and converts it with SqlHilf.GetSQLADOString. It is
        ' then opened for SQL groups 1, 2, 3, 4, 9 and 18 on the object's ConnectList.
        Dim strConIntern = Quatero.Basis.Registry.RegistryStr.GetSetting(CType(cAuftragAdrGruppe_Lieferadresse, Registry.RegistrySection), "ODBC_Connect")
        Dim strCon = SqlHilf.GetSQLADOString(strConIntern, True)
        ' Set after the registry read, so only failures of the ConnectList calls are passed over,
        ' and each call is still tried.
        On Error Resume Next
        o.ConnectList.SQLGruppe_DB_OpenConnection(1, strCon)
        o.ConnectList.SQLGruppe_DB_OpenConnection(2, strCon)
        o.ConnectList.SQLGruppe_DB_OpenConnection(3, strCon)
        o.ConnectList.SQLGruppe_DB_OpenConnection(4, strCon)
        o.ConnectList.SQLGruppe_DB_OpenConnection(9, strCon)
        o.ConnectList.SQLGruppe_DB_OpenConnection(18, strCon)
    End Sub

    Public Shared Function AB_IsGaebDatei(ByVal Dateiname As String, ByRef GaebVersion As Integer, ByRef Austauschphase As Integer) As Boolean
        Dim zf As Integer
        Dim lngZeile As Long
        Dim strZeile As String

        'Ein XML2000 beginnt mit <?XML Version 1.0 encoding="UTF-8" ? >

        On Error GoTo Fehler
        ' Recognises three file forms. GAEB XML has "<?XML Version" and gets GaebVersion 2001,
        ' with the phase taken from <DP>. GAEB 2000 text has "#begin[GAEB]" and gets version 2000,
        ' with the phase from a [DP] line. The fixed-column form gets GaebVersion 1. Any runtime
        ' error, including reading past the end, jumps to Fehler, which closes the file and
        ' returns what AB_IsGaebDatei holds at that point.
        AB_IsGaebDatei = False
        Dim strText As String
        Dim strK, Kurzt, Versionsnr, ErstellDat, Kennzahl As String
        Dim GAEBNeu As Boolean
        Dim GAEBOK As Boolean
        Kurzt = ""
        Versionsnr = ""
        strK = ""
        ErstellDat = ""
        Kennzahl = ""
        zf = FreeFile()
        FileOpen(zf, Dateiname, OpenMode.Input, OpenAccess.Read)
        strZeile = LineInput(zf)
        ' When <DP> already appears on the first line, the file is reopened, its first line read
        ' again and the phase cut from it, and True is returned at once.
        If InStr(strZeile, "<?XML Version", CompareMethod.Text) >= 1 Then
            If InStr(strZeile, "<DP>", CompareMethod.Text) > 1 Then
                'GAEB-XML in Fremdsoftware oder GAEB-XML do LB-Vergabe
                FileClose(zf)
                FileOpen(zf, Dateiname, OpenMode.Input, OpenAccess.Read)
                strK = LineInput(zf)
                strText = CutBetweenChar(strK, "<DP>", "</DP>")
                Austauschphase = Val(strText)
                FileClose(zf)
                GaebVersion = 2001 'für XML die Versionsnummer verwenden
                Return True 'Es ist eine Austauschdatei für GAEB-XML und Phase DP
            End If
        End If
        ' The first pass works on the line already read above; each later pass reads the next line
        ' at the end of the loop.
        While Not EOF(zf)
            lngZeile = lngZeile + 1
            UtilString.DosToWin(strZeile)

            ' For XML the result is True even when no <DP> line follows, and the phase then stays
            ' as the caller passed it.
            If InStr(Trim(strZeile), "<?XML Version", CompareMethod.Text) > 0 Then
                'Es ist GAEB-XML.
                AB_IsGaebDatei = True
                GaebVersion = 2001 'für XML die Versionsnummer verwenden
                Do
                    strZeile = LineInput(zf)
                    If InStr(strZeile, "<DP>", CompareMethod.Text) > 0 Then
                        Austauschphase = Val(CutBetweenChar(strZeile, "<DP>", "</DP>"))
                        FileClose(zf)
                        Return AB_IsGaebDatei
                    End If
                Loop Until EOF(zf)
                FileClose(zf)
                Return AB_IsGaebDatei
            End If
            ' For the text form, a missing [DP] line makes the result False. Val reads the digits
            ' left after "[DP]" is removed, e.g. "[DP]84" gives 84.
            If InStr(Trim(strZeile), "#begin[GAEB]", CompareMethod.Text) > 0 Then
                AB_IsGaebDatei = True
                Do
                    strZeile = LineInput(zf)
                    If InStr(strZeile, "[DP]", CompareMethod.Text) > 0 Then
                        Austauschphase = Val(Replace(strZeile, "[DP]", ""))
                        GaebVersion = 2000
                        FileClose(zf)
                        Return AB_IsGaebDatei
                    End If
                Loop Until EOF(zf)

                'Keine Phase angegeben?
                AB_IsGaebDatei = False
                Exit While
            End If

            GaebVersion = 1

            ' When a line starts with T, 70 or 89, the loop reads on. Any other line ends the
            ' search, with True only if it was an "00" record.
            GAEBNeu = Left(strZeile, 1) = "T" OrElse Left(strZeile, 2) = "70" OrElse Left(strZeile, 2) = "89"
            If Left(strZeile, 2) = cGAEB_Version_2000 Then
                ' An "00" record carries the phase in columns 11 and 12. The next two lines are
                ' kept when they start with "01" and "02", and the first "08" record supplies the
                ' three-digit Kennzahl and the short text from column 9 on.
                Austauschphase = CInt(Mid(strZeile, 11, 2))
                GAEBOK = True
                strK = strZeile
                strZeile = LineInput(zf)
                UtilString.DosToWin(strZeile)
                If Left(strZeile, 2) = cGAEB_Version_2000_XML Then
                    Versionsnr = strZeile
                End If
                strZeile = LineInput(zf)
                UtilString.DosToWin(strZeile)
                If Left(strZeile, 2) = cGAEB_Version_2000_XML31 Then
                    ErstellDat = strZeile
                End If
                '??? Version 3.0 dreht das Datum- und das Herstellerfeld, wie wird es erkannt?
                Do While Not EOF(zf)
                    strZeile = LineInput(zf)
                    If Left(strZeile, 2) = "08" Then
                        Kennzahl = Mid(strZeile, 3, 3)
                        Kurzt = Trim(Mid(strZeile, 9, 60))
                        Exit Do
                    End If
                Loop
            End If

            If Not GAEBNeu Then
                If Not GAEBOK Then
                    AB_IsGaebDatei = False
                    Exit While
                Else
                    AB_IsGaebDatei = True
                    Exit While
                End If
            End If
            strZeile = LineInput(zf)
        End While
' The normal end of the loop also falls through this label, so the file is closed on every path
' that does not return earlier.
Fehler:
        FileClose(zf)
    End Function

    Public Shared Function GetUPosLfdZaehler(ByVal Con As SqlConnection, _
                        ByVal AuftragNr As String, ByVal UPosLfdNr As Integer) As Integer
        'Wenn es UPosLfdZaehler noch nicht gibt, anlegen
        Dim ds As DataSet = OpenDataset(Con, "SELECT Wert FROM Auftrag_SonstDaten WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND Status=0 AND SonstKey='' AND WertID=13")
        Dim cmd As New SqlClient.SqlCommand
        cmd.CommandType = CommandType.Text
        cmd.Connection = Con
        ' The first call inserts the row with 1 and returns 1. Later calls store and return the
        ' old value plus one, and a NULL value restarts at 1.
        If ds.Tables(0).Rows.Count = 0 Then
            cmd.CommandText = "INSERT INTO Auftrag_SonstDaten(AuftragNr,Status,SonstKey,WertID,Wert) VALUES('" & SqlText(AuftragNr) & "',0,'',13,1)"
            UPosLfdNr = 1
        Else
            If IsDBNull(ds.Tables(0).Rows(0).Item("Wert")) Then
                UPosLfdNr = 1
            Else
                UPosLfdNr = CInt(ds.Tables(0).Rows(0).Item("Wert")) + 1
            End If
            cmd.CommandText = "UPDATE Auftrag_SonstDaten SET Wert=" & UPosLfdNr & " WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND Status=0 AND SonstKey='' AND WertID=13"
        End If
        cmd.ExecuteNonQuery()
        Return UPosLfdNr
    End Function

    Public Shared Function FormatID(ByVal PosType As AuftragPositionsarten, ByVal Kennung As TypEvrovanPositionKennung) As Object
        ' The package marks take precedence over the line kind. Package end gives 8 on surcharge
        ' lines and 7 otherwise. Package start gives 1, title or level 1 gives 2, and levels 2 to
        ' 5 and Los, Abschnitt and Hauptabschnitt give 3. External service gives 4, hourly wage 5,
        ' surcharge 6, anything else 0. Example: mark 5 (end plus start) on a plain position gives
        ' 7, since the end test comes first.
        If (Kennung And TypEvrovanPositionKennung.PaketEnde) = TypEvrovanPositionKennung.PaketEnde Then
            If PosType = AuftragPositionsarten.Z_Zuschlag Or PosType = AuftragPositionsarten.Z_EUR_Zuschlag Then
                Return 8
            Else
                Return 7
            End If
        ElseIf (Kennung And TypEvrovanPositionKennung.PaketAnfang) = TypEvrovanPositionKennung.PaketAnfang Then
            Return 1
        ElseIf PosType = AuftragPositionsarten.Z_Titel Or PosType = HierarchieStufen.HStufe1 Then
            Return 2
        ElseIf PosType = HierarchieStufen.HStufe2 Or PosType = HierarchieStufen.HStufe3 Or PosType = HierarchieStufen.HStufe4 Or PosType = HierarchieStufen.HStufe5 Then
            Return 3
        ElseIf PosType = AuftragPositionsarten.Z_Los Or PosType = AuftragPositionsarten.Z_Abschnitt Or PosType = AuftragPositionsarten.Z_Hauptabschnitt Then
            Return 3
        ElseIf PosType = AuftragPositionsarten.Z_Fremdleistung Then
            Return 4
        ElseIf PosType = AuftragPositionsarten.Z_StundenLohn Then
            Return 5
        ElseIf PosType = AuftragPositionsarten.Z_Zuschlag Or PosType = AuftragPositionsarten.Z_EUR_Zuschlag Then
            Return 6
        Else
            Return 0
        End If
    End Function

    Public Shared Function AuftragExist(ByVal AuftragNr As String) As Boolean
        ' Runs on SqlConnect's default connection; the overload below takes a connection.
        Return SqlConnect.OpenDataset("SELECT AuftragNr FROM Auftrag WHERE AuftragNr='" & AuftragNr.Replace("'", "''") & "'").Tables(0).Rows.Count > 0
    End Function

    Public Shared Function AuftragExist(ByVal Con As SqlConnection, ByVal AuftragNr As String) As Boolean
        Return SqlConnect.OpenDataset(Con, "SELECT AuftragNr FROM Auftrag WHERE AuftragNr='" & AuftragNr.Replace("'", "''") & "'").Tables(0).Rows.Count > 0
    End Function

    Public Shared Function GetAuftragStatusText(ByVal Status As TypAuftragStatus) As String
        Try
            ' Reads the cache by the raw status number. When the cache is not loaded or lacks the
            ' key, the lookup throws and the overload with a connection takes over, using a new
            ' connection from SqlConnect.GetSqlConNeu. That overload maps Regie codes first; this
            ' lookup does not.
            Return AuftragStatusText("K" & CInt(Status))
        Catch ex As Exception
            Return GetAuftragStatusText(SqlConnect.GetSqlConNeu(), Status)
        End Try
    End Function

    Public Shared Sub LoadAuftragStatusTexte(ByVal Con As SqlConnection)
        Dim ds As DataSet
        ' Loads all texts only while the cache is Nothing, so a later call does nothing. Keys are
        ' "K" plus StatusNr, and a repeated StatusNr would make Collection.Add throw.
        If AuftragStatusText Is Nothing Then
            AuftragStatusText = New Collection
            ds = OpenDataset(Con, "SELECT StatusNr, StatusText FROM Auftrag_Status")
            For Each dr As DataRow In ds.Tables(0).Rows
                AuftragStatusText.Add(dr("StatusText").ToString, "K" & dr("StatusNr"))
            Next
        End If
    End Sub

    Public Shared Function GetAuftragStatusText(ByVal Con As SqlConnection, ByVal Status As TypAuftragStatus) As String
        ' Creating an empty cache here means a later LoadAuftragStatusTexte finds it set and loads
        ' nothing; texts then arrive one at a time through the Catch below.
        If AuftragStatusText Is Nothing Then AuftragStatusText = New Collection
        Dim StatusText As String = ""
        Dim ds As DataSet
        Dim TextStatus As TypAuftragStatus = Status
        Try
            ' Some Regie codes are mapped to the project status whose text they share: 0 to 20, 8
            ' to 40, 4 to 80, 2 to 50. Others get a fixed text and return without touching the
            ' cache. The value 10 is both RegieGarantie and StatusBlankett, so 10 yields
            ' "Garantie".
            Select Case TextStatus
                Case TypAuftragStatus.MinRegieStatus
                    TextStatus = TypAuftragStatus.StatusAngebot
                Case TypAuftragStatus.RegieArbeitsauftrag
                    StatusText = "Arbeitsauftrag"
                Case TypAuftragStatus.RegieAuftrag
                    TextStatus = TypAuftragStatus.StatusAuftragBestätigung
                Case TypAuftragStatus.RegieGutschrift
                    TextStatus = TypAuftragStatus.StatusGutschrift
                Case TypAuftragStatus.RegieLieferschein
                    TextStatus = TypAuftragStatus.StatusLieferschein
                Case TypAuftragStatus.RegieRechnung
                    StatusText = "Rechnung"
                Case TypAuftragStatus.RegieSammelrechnung
                    StatusText = "Sammelrechnung"
                Case TypAuftragStatus.RegieWartungsauftrag
                    StatusText = "Wartungsauftrag"
                Case TypAuftragStatus.RegieWartungsrechnung
                    StatusText = "Wartungsrechnung"
                Case TypAuftragStatus.RegieKulanz
                    StatusText = "Kulanz"
                Case TypAuftragStatus.RegieGarantie
                    StatusText = "Garantie"
                Case TypAuftragStatus.RegieStorno
                    StatusText = "Storno"
            End Select
            ' A missing cache key throws. The Catch then reads Auftrag_Status directly and adds
            ' the text, or "unbekannter Auftragsstatus", to the cache, so the next call for that
            ' status hits the cache.
            If StatusText = "" Then
                StatusText = AuftragStatusText("K" & CInt(TextStatus))
            Else
                Return StatusText
            End If
        Catch ex As Exception
            ds = OpenDataset(Con, "SELECT StatusText FROM Auftrag_Status WHERE StatusNr=" & CInt(TextStatus))
            If ds.Tables(0).Rows.Count > 0 Then
                StatusText = ds.Tables(0).Rows(0).Item("StatusText").ToString
            Else
                StatusText = "unbekannter Auftragsstatus"
            End If
            AuftragStatusText.Add(StatusText, "K" & CInt(TextStatus))
        End Try
        Return StatusText
    End Function

    Public Shared Function GetSonstKeyBezeichnungFürLog(ByVal Status As TypAuftragStatus) As String
        Dim Bezeichnung As String = ""
        Dim KeyStatus As TypAuftragStatus = Status
        Try
            ' Short number labels for log lines. Unmatched statuses, including
            ' StatusAbschlagRechnung and StatusMaterialBedarf, give "". The value 10 meets the
            ' RegieGarantie case and gives "GarantieNr".
            Select Case KeyStatus
                Case TypAuftragStatus.MinRegieStatus, TypAuftragStatus.StatusAngebot
                    KeyStatus = TypAuftragStatus.StatusAngebot
                    Bezeichnung = "Ang-Nr"
                Case TypAuftragStatus.RegieArbeitsauftrag
                    Bezeichnung = "ABA-Nr"
                Case TypAuftragStatus.RegieAuftrag, TypAuftragStatus.StatusAuftragBestätigung
                    KeyStatus = TypAuftragStatus.StatusAuftragBestätigung
                    Bezeichnung = "AuftNr"
                Case TypAuftragStatus.RegieGutschrift, TypAuftragStatus.StatusGutschrift
                    KeyStatus = TypAuftragStatus.StatusGutschrift
                    Bezeichnung = "GS-Nr"
                Case TypAuftragStatus.RegieLieferschein, TypAuftragStatus.StatusLieferschein
                    KeyStatus = TypAuftragStatus.StatusLieferschein
                    Bezeichnung = "LS-Nr"
                Case TypAuftragStatus.RegieRechnung, TypAuftragStatus.StatusSchlußRechnung
                    Bezeichnung = "RechNr"
                Case TypAuftragStatus.RegieSammelrechnung
                    Bezeichnung = "RechNr"
                Case TypAuftragStatus.RegieWartungsauftrag
                    Bezeichnung = "WartAuftNr"
                Case TypAuftragStatus.RegieWartungsrechnung
                    Bezeichnung = "RechNr"
                Case TypAuftragStatus.RegieKulanz
                    Bezeichnung = "KulanzNr"
                Case TypAuftragStatus.RegieGarantie
                    Bezeichnung = "GarantieNr"
                Case TypAuftragStatus.RegieStorno
                    Bezeichnung = "StornoNr"
            End Select
        Catch ex As Exception
        End Try
        Return Bezeichnung
    End Function

    Public Shared Function GetSonstKeyBezeichnung(ByVal Status As TypAuftragStatus) As String
        Dim Bezeichnung As String = ""
        Dim KeyStatus As TypAuftragStatus = Status
        Try
            ' Long labels. Unlike the log variant, instalment invoices are labelled too; unmatched
            ' statuses give "".
            Select Case KeyStatus
                Case TypAuftragStatus.MinRegieStatus, TypAuftragStatus.StatusAngebot
                    KeyStatus = TypAuftragStatus.StatusAngebot
                    Bezeichnung = "Angebotsnummer"
                Case TypAuftragStatus.RegieArbeitsauftrag
                    Bezeichnung = "Arbeitsauftragsnummer"
                Case TypAuftragStatus.RegieAuftrag, TypAuftragStatus.StatusAuftragBestätigung
                    KeyStatus = TypAuftragStatus.StatusAuftragBestätigung
                    Bezeichnung = "Auftragnummer"
                Case TypAuftragStatus.RegieGutschrift, TypAuftragStatus.StatusGutschrift
                    KeyStatus = TypAuftragStatus.StatusGutschrift
                    Bezeichnung = "Gutschriftnummer"
                Case TypAuftragStatus.RegieLieferschein, TypAuftragStatus.StatusLieferschein
                    KeyStatus = TypAuftragStatus.StatusLieferschein
                    Bezeichnung = "Lieferscheinnummer"
                Case TypAuftragStatus.RegieRechnung, TypAuftragStatus.RegieSammelrechnung, TypAuftragStatus.RegieWartungsrechnung, _
                     TypAuftragStatus.StatusAbschlagRechnung, TypAuftragStatus.StatusSchlußRechnung
                    Bezeichnung = "Rechnungsnummer"
                Case TypAuftragStatus.RegieWartungsauftrag
                    Bezeichnung = "Wartungsauftragsnummer"
                Case TypAuftragStatus.RegieKulanz
                    Bezeichnung = "Kulanz"
                Case TypAuftragStatus.RegieGarantie
                    Bezeichnung = "Garantienummer"
                Case TypAuftragStatus.RegieStorno
                    Bezeichnung = "Stornonummer"
            End Select
        Catch ex As Exception
        End Try
        Return Bezeichnung
    End Function

    ''' <summary>
    ''' The value includes its single quotes.
    ''' </summary>
    Public Const cKeinAuftragGewählt As String = "'nix'"

#Region "GAEB"
    ''' <summary>
    ''' Two-character record prefixes of the fixed-column GAEB form. AB_IsGaebDatei compares the
    ''' start of a line with the first three of them.
    ''' </summary>
    Public Const cGAEB_Version_2000 As String = "00"
    Public Const cGAEB_Version_2000_XML As String = "01"
    Public Const cGAEB_Version_2000_XML31 As String = "02"
    Public Const cGAEB_Version_2000_XML32 As String = "03"
    Public Const cGAEB_Version_90 As String = "90"
    Public Const cRTF_Verarbeitung As Boolean = True

    ''' <summary>
    ''' GAEB exchange phase numbers, the kind of value AB_IsGaebDatei writes to Austauschphase.
    ''' </summary>
    Public Const cGAEB_LVKatalog As Short = 80
    Public Const cGAEB_Leistungsbeschreibung As Short = 81
    Public Const cGAEB_Kostenansatz As Short = 82
    Public Const cGAEB_Angebotsaufforderung As Short = 83
    Public Const cGAEB_Angebotsabgabe As Short = 84
    Public Const cGAEB_Nebenangebot As Short = 85
    Public Const cGAEB_Auftragserteilung As Short = 86
    Public Const cGAEB_Nachtrag As Short = 88
    Public Const cGAEB_Rechnung As Short = 89
    Public Const cGAEB_Preisanfrage As Short = 93
    Public Const cGAEB_Preisangebot As Short = 94
    Public Const cGAEB_Bestellung As Short = 96
    Public Const cGAEB_Auftragsbestätigung As Short = 97
#End Region

#Region "Kennungswerte"
    ''' <summary>
    ''' Bit values of the position marks as Short constants, matching TypEvrovanPositionKennung.
    ''' Combined constants are sums of their letters, e.g. S_BKD = 4+1024+256 = 1284. The largest
    ''' single bit, 16384, still fits in a Short.
    ''' </summary>
    Public Const S_AnzahlConst As Short = 49
    Public Const S_Init As Short = 0
    Public Const S_E As Short = 1
    Public Const S_O As Short = 2
    Public Const S_B As Short = 4
    Public Const S_V As Short = 8
    Public Const S_A As Short = 16
    Public Const S_P As Short = 32
    Public Const S_L As Short = 64
    Public Const S_I As Short = 128
    Public Const S_D As Short = 256
    Public Const S_F As Short = 512
    Public Const S_K As Short = 1024
    Public Const S_U As Short = 2048
    Public Const S_Kulanz As Short = 4096
    Public Const S_Garantie As Short = 8192
    Public Const S_Gewaehrleistung As Short = 16384
    Public Const S_BO As Short = 6
    Public Const S_BK As Short = 1028
    Public Const S_BKD As Short = 1284
    Public Const S_BKO As Short = 1030
    Public Const S_BKL As Short = 1092
    Public Const S_BKDL As Short = 1348
    Public Const S_BKOL As Short = 1094
    Public Const S_EK As Short = 1025
    Public Const S_EKL As Short = 1089
    Public Const S_KL As Short = 1088
    Public Const S_KP As Short = 1056
    Public Const S_BKF As Short = 1540
    Public Const S_BKDF As Short = 1796
    Public Const S_BKOF As Short = 1542
    Public Const S_BKLF As Short = 1604
    Public Const S_BKDLF As Short = 1860
    Public Const S_BKOLF As Short = 1606
    Public Const S_EKF As Short = 1537
    Public Const S_EKLF As Short = 1601
    Public Const S_KLF As Short = 1600
    Public Const S_KPF As Short = 1568
    Public Const S_KPFL As Short = 1632
    Public Const S_KPFLI As Short = 1760
    Public Const S_BF As Short = 516
    Public Const S_BFD As Short = 772
    Public Const S_BOF As Short = 518
    Public Const S_BOVF As Short = 526
    Public Const S_BOAF As Short = 534
    Public Const S_BVF As Short = 524
    Public Const S_BAF As Short = 532
    Public Const S_LF As Short = 576
    Public Const S_BFL As Short = 580
    Public Const S_BFDL As Short = 836
    Public Const S_BOFL As Short = 582
    Public Const S_BOVFL As Short = 590
    Public Const S_BOAFL As Short = 598
    Public Const S_BVFL As Short = 588
    Public Const S_BAFL As Short = 596
    Public Const S_BFLI As Short = 708
    Public Const S_BFDLI As Short = 964
    Public Const S_BOFLI As Short = 710
    Public Const S_BOVFLI As Short = 718
    Public Const S_BOAFLI As Short = 726
    Public Const S_BVFLI As Short = 716
    Public Const S_BAFLI As Short = 724
    Public Const S_EF As Short = 513
    Public Const S_EVF As Short = 521
    Public Const S_EAF As Short = 529
    Public Const S_EFL As Short = 577
    Public Const S_EVFL As Short = 585
    Public Const S_EAFL As Short = 593
    Public Const S_EFLI As Short = 705
    Public Const S_EVFLI As Short = 713
    Public Const S_EAFLI As Short = 721
    Public Const S_PF As Short = 544
    Public Const S_IF As Short = 640
    Public Const S_VF As Short = 520
    Public Const S_AF As Short = 528
    Public Const S_PFL As Short = 608
    Public Const S_IFL As Short = 704
    Public Const S_VFL As Short = 584
    Public Const S_AFL As Short = 592
    Public Const S_PIF As Short = 672
    Public Const S_VIF As Short = 648
    Public Const S_PIFL As Short = 736
    Public Const S_PVFL As Short = 616
    Public Const S_PAFL As Short = 624
    Public Const S_VK As Short = 1032
    Public Const S_AK As Short = 1040
    Public Const S_BV As Short = 12
    Public Const S_BVIO As Short = 142
    Public Const S_BVO As Short = 14
    Public Const S_BA As Short = 20
    Public Const S_BAO As Short = 22
    Public Const S_PV As Short = 40
    Public Const S_PA As Short = 48
    Public Const S_EL As Short = 65
    Public Const S_BL As Short = 68
    Public Const S_BLO As Short = 70
    Public Const S_VL As Short = 72
    Public Const S_BVL As Short = 76
    Public Const S_BVLO As Short = 78
    Public Const S_AL As Short = 80
    Public Const S_BAL As Short = 84
    Public Const S_BALO As Short = 86
    Public Const S_PVL As Short = 104
    Public Const S_PAL As Short = 112
    Public Const S_EI As Short = 129
    Public Const S_BI As Short = 132
    Public Const S_BIO As Short = 134
    Public Const S_IV As Short = 136
    Public Const S_BIV As Short = 140
    Public Const S_AI As Short = 144
    Public Const S_BIA As Short = 148
    Public Const S_BIAO As Short = 150
    Public Const S_PI As Short = 160
    Public Const S_PIV As Short = 168
    Public Const S_PIA As Short = 176
    Public Const S_IL As Short = 192
    Public Const S_EIL As Short = 193
    Public Const S_BIL As Short = 196
    Public Const S_BILO As Short = 198
    Public Const S_VIL As Short = 200
    Public Const S_BIVL As Short = 204
    Public Const S_BIVLO As Short = 206
    Public Const S_AIL As Short = 208
    Public Const S_BAIL As Short = 212
    Public Const S_BAILO As Short = 214
    Public Const S_PIL As Short = 224
    Public Const S_PVIL As Short = 232
    Public Const S_PAIL As Short = 240
    Public Const S_PL As Short = 96
    Public Const S_BD As Short = 260
    Public Const S_BVD As Short = 268
    Public Const S_BAD As Short = 276
    Public Const S_BLD As Short = 324
    Public Const S_BVLD As Short = 332
    Public Const S_BALD As Short = 340
    Public Const S_BID As Short = 388
    Public Const S_BIVD As Short = 396
    Public Const S_BIAD As Short = 404
    Public Const S_BILD As Short = 452
    Public Const S_BIVLD As Short = 460
    Public Const S_BAILD As Short = 468
#End Region

#Region "Texte"

    ''' <summary>
    ''' Same bit values as TypEvrovanPositionKennung: cPaketMitEinzelpreise is PaketMitDetails and
    ''' cUnterPosDrucken is UnterpositionenImmerAusgeben.
    ''' </summary>
    Public Const cEndePaket As Short = 1
    Public Const cOhneEinzelartikel As Short = 2
    Public Const cAnfangPaket As Short = 4
    Public Const cEventual As Short = 8
    Public Const cAlternativ As Short = 16
    Public Const cPauschal As Short = 32
    Public Const cMitLangbeschreibung As Short = 64
    Public Const cIgnorieren As Short = 128
    Public Const cPaketMitEinzelpreise As Short = 256
    Public Const cUnterPosDrucken As Short = 2048

    Public Const cstrLfdNrFormat As String = "000000" 'Zeros, für Formatierung der LfdNummer 
    ''' <summary>
    ''' Short copies of the project statuses 10 to 80 of TypAuftragStatus, followed by further
    ''' document kinds in steps of ten from 90. The status Select Case blocks compare enum values
    ''' with these constants.
    ''' </summary>
    Public Const StatusBlankett As Short = 10
    Public Const StatusAngebot As Short = 20
    Public Const StatusMaterialBedarf As Short = 30
    Public Const StatusAuftragBestätigung As Short = 40
    Public Const StatusLieferschein As Short = 50
    Public Const StatusAbschlagRechnung As Short = 60
    Public Const StatusSchlußRechnung As Short = 70
    Public Const StatusGutschrift As Short = 80
    Public Const StatusBestellung As Short = 90
    Public Const KleinteileRechnung As Short = 100
    Public Const KleinteileSammelRechnung As Short = 110
    Public Const KleinteileWartungRechnung As Short = 120
    Public Const DebitorenMahnung As Short = 130
    Public Const KleinteileArbeitsAuftrag As Short = 140
    Public Const KleinteileWartungsAuftrag As Short = 150

#End Region

    'Zur experimentellen Aktivierung von 90 Stufen für den Typ benutzen.
    Public Const cNeueHierarchiestufen As Boolean = False
    Public Const cMaxAnzahlPreisanfragen As Short = 1

#Region "Konstante f. Positionstype im Aufrag und andere Prozedur"
    ''' <summary>
    ''' Line kinds in steps of ten, with hierarchy levels 1 to 8 as direct values. ZeilentypAnpassen
    ''' ranks 10 to 40 as levels 1 to 4 and 110 as 11. Z_HStufeMax is 5 although levels up to 8 are
    ''' defined.
    ''' </summary>
    Public Const Z_Pos As Short = 0
    Public Const Z_Tit As Short = 10
    Public Const Z_Los As Short = 20
    Public Const Z_Abschnitt As Short = 30
    Public Const Z_HauptAbschnitt As Short = 40
    Public Const Z_Fremdleistung As Short = 50
    Public Const Z_StundenLohn As Short = 60
    Public Const Z_Zuschlag As Short = 70
    Public Const Z_ZwischenSumme As Short = 80
    Public Const Z_Seitenvorschub As Short = 90
    Public Const Z_Leerzeilen As Short = 100
    Public Const Z_GesamtSumme As Short = 110
    Public Const Z_Textbaustein As Short = 120
    Public Const Z_EUR_Zuschlag As Short = 130
    Public Const Z_Arbeitswert As Short = 140
    Public Const Z_HStufe1 As Short = 1
    Public Const Z_HStufe2 As Short = 2
    Public Const Z_HStufe3 As Short = 3
    Public Const Z_HStufe4 As Short = 4
    Public Const Z_HStufe5 As Short = 5
    Public Const Z_HStufe6 As Short = 6
    Public Const Z_HStufe7 As Short = 7
    Public Const Z_HStufe8 As Short = 8
    Public Const Z_HStufeMax As Short = 5

    Public Enum AuftragPositionsarten
        ''' <summary>
        ''' Many names share a value, e.g. Z_Pos, Kein, AbgleichenMitRueckfrage, DruckenNein,
        ''' Langtext, TextRTF and BestellNrArtikelNr are all 0. Converting a number back to a name
        ''' therefore cannot tell which one is meant.
        ''' </summary>
        Z_Pos = 0
        Z_Titel = 10
        Z_Los = 20
        Z_Abschnitt = 30
        Z_Hauptabschnitt = 40
        Z_Fremdleistung = 50
        Z_StundenLohn = 60
        Z_Zuschlag = 70
        Z_Zuschlag_Rechnungsabschluss = 71
        Z_ZwischenSumme = 80
        Z_Seitenvorschub = 90
        Z_Leerzeilen = 100
        Z_GesamtSumme = 110
        Z_Textbaustein = 120
        Z_EUR_Zuschlag = 130
        Z_Arbeitswert = 140
        Z_RegieTextposition = 150 'Regieaufträge
        ''' <summary>
        ''' Kinds named by the import, export and GAEB code with no twin above: the calculation
        ''' line of the whole order, the labour or service share split off an imported position, a
        ''' sub position, and the GAEB follow-up, eventual, alternative and attribute lines.
        ''' </summary>
        Gesamtkalkulation = 160
        Zusatzposition = 170
        Unterposition = 180
        Folgepos = 190
        Eventualpos = 200
        Alternativpos = 210
        Positionsattribut = 220

        ''' <summary>
        ''' Line kinds of the project order (022) with no twin above: calculation, closing, report,
        ''' GAEB and conversion kinds. None marks no kind chosen.
        ''' </summary>
        None = -1
        AbschlagsRechnungGegenrechnung = 400
        Abschluss = 401
        AngebotsVorgaengerPos = 402
        Angebotsende = 403
        Anhang = 404
        ArbeitswertumlageEP = 405
        ArbeitszeitPosition = 406
        AuftragAbschluss = 407
        EVENTUAL_SUMME = 408
        FremdleistungszeileAlsLohnposition = 409
        Grundinfo = 410
        Gruppe = 411
        HauptAnfang = 412
        Heizungslabel = 413
        Inhalt = 414
        Kleinteil = 415
        Konstrukt = 416
        KopfTextZuschlagPos = 417
        KopfWerte = 418
        Kopfposition = 419
        Kundenanzahlung = 420
        LOHN_GESAMT = 421
        LOHN_ZIGF_ODER_AW = 422
        LeistungLV = 423
        Lohn_1 = 424
        Lohnposition = 425
        Lohnzusatzposition = 426
        Maschine = 427
        Material = 428
        Material2 = 429
        MaterialAnfordern_Stückliste = 430
        MaterialPos = 431
        MultiplikatorZuschlagszeile = 432
        PaketBereinigt = 433
        PaketEinzelpreisAnzeigen = 434
        Pauschalposition = 435
        PositionenMitOhnePreis = 436
        Preisanfrage = 437
        ROHSTOFFZUSCHLAG = 438
        RabattPosition = 439
        Regiebericht_Arbeit = 440
        Regiebericht_Fremdleistung = 441
        Regiebericht_Leistung = 442
        Regiebericht_Material = 443
        Regiebericht_Summe = 444
        RegiebetragMehrwertsteuer = 445
        RegiebetragNetto = 446
        ReparaturenHauptposition = 447
        SeitenendsummeÜbertrag = 448
        SonderVerkaufZeile = 449
        Spezialposition = 450
        SumFremdleistungZeile = 451
        SummeSubpositionen = 452
        TextFürAufmaß = 453
        Tätigkeit = 454
        Ueberschrift = 455
        Verbrauch = 456
        ZWISCHENSUMME_MAT = 457
        Zuschlag_mit_Basis_ = 458
        Zuschlag_ohne_Berechnung = 459
        Zwischentext = 460
        apaGAEBVoBedarfsposition = 461
        apaGAEBVoGesamtBetrag = 462
        apaStandard = 463
        LohnMinDirekt = 464
        Minuten = 465
        Überschrift_Fett = 466
        PaketEnde = 467
        Hierarchie = 468
        Einzelposition = 469
        Gebührensatzposition = 470
        Kopfdaten = 471
        Kostenpositionen = 472 ' cost lines that the order of goods (102) leaves out
        ''' <summary>
        ''' Choices of the project order's option lists (cls_Startdaten), stored as numbers: the
        ''' material/labour split (input bits 1, 2, 3; output bits 4, 8, 16), the debtor match (0 ask,
        ''' 1 match, 2 not), the carry-over print bits (1 print, 2 per title), the package, final sum,
        ''' order number, text and file-link kinds.
        ''' </summary>
        Kein = 0
        MaterialLohnGetrennt = 1
        MaterialLohnGetrenntHierarchie = 2
        Ohne = 3
        MaterialLohnKummuliert = 4
        nurMaterialKummuliert = 8
        nurLohnKummuliert = 16
        AbgleichenMitRueckfrage = 0
        Abgleichen = 1
        NichtAbgleichen = 2
        DruckenNein = 0
        DruckenJa = 1
        DruckenTitelInfo = 3
        PaketMitUnterpositionenAberOhneEinzelartikel = 1
        PaketMitUnterpositionen = 2
        PaketMitEinzelBeschreibungen = 3
        NettoAus = 1
        ReinerBetragDr = 2
        ReinerBetragDr13b = 3
        BestellNrArtikelNr = 0
        ArtikelNrBestellNr = 1
        BestellNr = 2
        ArtikelNr = 3
        Langtext = 0
        Bemerkung1 = 1
        Bemerkung2 = 2
        BemerkungBestellt = 3
        BemerkungSbest = 4
        BemerkungRealisiert = 5
        TextRTF = 0
        BildDatei = 1
        SonstigeDateiTyp = 2

        ''' <summary>
        ''' The same 10 to 40 bounds that ZeilentypAnpassen and IsHierarchieStufe treat as levels;
        ''' the lower bound shares its value with Z_Titel.
        ''' </summary>
        Z_MinHierarchiestufe = 10 'Abgrenzung der Positionstypen für Hierarchiestufen 
        Z_MaxHierarchiestufe = 40
    End Enum

#End Region

#Region "Konstanten für die Hierarchiestufen"

    Public Enum HierarchieStufen
        ''' <summary>
        ''' HStufeMax and HStufe5 share the value 5, while HStufe6 to HStufe8 lie above that
        ''' maximum.
        ''' </summary>
        HStufeMax = 5
        HStufe1 = 1
        HStufe2 = 2
        HStufe3 = 3
        HStufe4 = 4
        HStufe5 = 5
        HStufe6 = 6
        HStufe7 = 7
        HStufe8 = 8
    End Enum

#End Region

#Region "Konstante beim Auftrag für die Adresstype"
    ''' <summary>
    ''' Address group numbers. TypAuftragAdresse repeats them and adds the aliases Adresse2 (1) and
    ''' Adresse3 (2). cAuftragAdrGruppe_Lieferadresse also serves as the registry section number in
    ''' SetSQLGruppenEVROVANUtil.
    ''' </summary>
    Public Const cAuftragAdrGruppe_Bauherr As Short = 1
    Public Const cAuftragAdrGruppe_Projekt As Short = 2
    Public Const cAuftragAdrGruppe_AN As Short = 10
    Public Const cAuftragAdrGruppe_AG As Short = 11
    Public Const cAuftragAdrGruppe_AusfOrt As Short = 12
    Public Const cAuftragAdrGruppe_BenachOrt As Short = 13
    Public Const cAuftragAdrGruppe_Bedarfstraeger As Short = 14
    Public Const cAuftragAdrGruppe_Lieferadresse As Integer = 15
    Public Const cAuftragAdrGruppe_Lieferant As Integer = 16
    Public Const cAuftragAdrGruppe_Adresse1Orginal As Integer = 17
    Public Const cAuftragAdrGruppe_Adresse2Orginal As Integer = 18
    Public Const cAuftragAdrGruppe_Adresse3Orginal As Integer = 19
    Public Const cAuftragAdrGruppe_Adresse4Orginal As Integer = 20
    Public Const cAuftragAdrGruppe_Adresse1 As Integer = 21
    Public Const cAuftragAdrGruppe_Adresse4 As Integer = 22

    Public Enum TypAuftragAdresse
        cAuftragAdrGruppe_Bauherr = 1
        cAuftragAdrGruppe_Adresse2 = 1
        cAuftragAdrGruppe_Projekt = 2
        cAuftragAdrGruppe_Adresse3 = 2
        cAuftragAdrGruppe_AN = 10
        cAuftragAdrGruppe_AG = 11
        cAuftragAdrGruppe_AusfOrt = 12
        cAuftragAdrGruppe_BenachOrt = 13
        cAuftragAdrGruppe_Bedarfstraeger = 14
        cAuftragAdrGruppe_Lieferadresse = 15
        cAuftragAdrGruppe_Lieferant = 16
        cAuftragAdrGruppe_Adresse1Orginal = 17
        cAuftragAdrGruppe_Adresse2Orginal = 18
        cAuftragAdrGruppe_Adresse3Orginal = 19
        cAuftragAdrGruppe_Adresse4Orginal = 20
        cAuftragAdrGruppe_Adresse1 = 21
        cAuftragAdrGruppe_Adresse4 = 22
    End Enum

#End Region

#Region "Positionskennungszeichen"

    Public Enum TypMengenHerkunft
        MengeAusMengenSpalte = 1
        MengeAusLieferschein = 2 'Abschlag
        MengeAusAufmaß = 3
    End Enum

    Public Enum TypMWSTArt
        RechnungMitMehrwertsteuer = 0
        RechnungInclMehrwertsteuer = 2 'Brutto
        RechnungOhneMehrwertsteuer = 3
        RechnungParagraph13 = 4
    End Enum

    Public Enum TypDebitorenAbgleichArt
        AbgleichenOhneFrage = 1 'Herkunft Projektverarbeitung
        NichtAbgleichen = 2
        AbgleichenMitFrage = 0
    End Enum

    Public Enum TypTextArten
        Vortext = 1
        Schlusstext = 2
        Zahltext = 3
    End Enum

    Public Enum TypGAEBZusatzTextArt
        Zusatztext = 1
        RIB_Vorspann = 2
        RIB_Nachspann = 8
    End Enum

#End Region

    ''' <summary>
    ''' OZMaskeWPFFormat turns this mask into an empty pattern, so FormatiereOZ then passes up to 20
    ''' characters of the number through unchanged.
    ''' </summary>
    Public Const OZ_WahlFrei As String = "WAHLFREI"

    Private Class clsKennung

        Private intWert As Integer
        Private strKey As String

        Public Sub New(ByVal KennungString As String)
            Dim i As Integer
            ' intWert becomes 2^n - 1 for the trimmed length n: "BV" gives 1+2 = 3, a blank string
            ' 0. strKey is afterwards set to the untrimmed text.
            strKey = Trim(KennungString)
            If strKey <> "" Then
                Dim ll As Integer
                ll = Len(strKey)
                For i = 1 To ll
                    intWert = intWert + (2 ^ (i - 1))
                Next
            Else
                intWert = 0
            End If
            strKey = KennungString
        End Sub

    End Class

    Public Enum TypEvrovanPositionKennung
        ''' <summary>
        ''' Single-bit marks, combined with Or. The letters in PositionsKennungen and the S_ and c
        ''' constants use the same bits. 2048 has no table letter; AB_KennungStringCheck accepts it
        ''' only as "U".
        ''' </summary>
        Normal = 0
        PaketEnde = 1
        PaketOhneEinzelartikel = 2
        PaketAnfang = 4
        Eventual = 8
        Alternativ = 16
        Pauschal = 32
        LangtextAusgeben = 64
        Ignorieren = 128
        PaketMitDetails = 256
        Fixpreis = 512
        OhneVerrechnung = 1024
        UnterpositionenImmerAusgeben = 2048
        Kulanz = 4096
        Garantie = 8192
        Gewaehrleistung = 16384
    End Enum

    ''' <summary>
    ''' One row of the mark table: number, letter code, drop-down text and GAEB bidder flag. The
    ''' two- and three-argument constructors pass "" and False on to the four-argument one.
    ''' </summary>
    Public Class clsPositionsKennung
        ''' <summary>
        ''' Bit-Tabelle der Kennungen
        ''' </summary>
        Public Property Kennung As Integer
        Public Property KennungString As String
        Public Property DropDownText As String
        ''' <summary>
        '''  zur Übermittlung an GAEB-Programm
        ''' </summary>
        Public Property WaehlbarAlsGAEBBieter As Boolean

        Public Sub New(ByVal Kennung As Integer, ByVal KennungString As String, ByVal ADropDownText As String)
            Me.New(Kennung, KennungString, ADropDownText, False)
        End Sub

        Public Sub New(ByVal Kennung As Integer, ByVal KennungString As String, ByVal ADropDownText As String, ByVal WaehlbarAlsGAEBBieter As Boolean)
            Me.Kennung = Kennung
            Me.KennungString = KennungString
            Me.DropDownText = ADropDownText
            Me.WaehlbarAlsGAEBBieter = WaehlbarAlsGAEBBieter
        End Sub

        Public Sub New(ByVal Kennung As Integer, ByVal KennungString As String)
            Me.New(Kennung, KennungString, "", False)
        End Sub

    End Class

    Public Shared Sub LoadAuftragZusatzText(ByVal objCon As SqlClient.SqlConnection, _
                       ByVal AuftragNr As String, ByVal TextArt As TypGAEBZusatzTextArt, ByRef ResultDS As DataSet)

        ' Loads the additional texts of one kind for the order into ResultDS, replacing whatever
        ' it held, ordered by LfdNr.
        ResultDS = OpenDataset(objCon, _
                 "SELECT * FROM Auftrag_GAEB_ZusText WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND TextArt=" & TextArt & " ORDER BY LfdNr")
    End Sub

    ''' <summary>
    ''' For single-bit flags, testing with &lt;&gt; 0 and with = flag gives the same result, since
    ''' each flag has exactly one bit.
    ''' </summary>
    Public Shared Function AB_Pos_A(ByVal Kennung As Integer) As Boolean
        '16=PosKz_Alternativ
        Return (evrovanProjektauftrag.TypEvrovanPositionKennung.Alternativ And Kennung) <> 0
    End Function

    Public Shared Function AB_Pos_V(ByVal Kennung As Integer) As Boolean
        '8=PosKz_Eventual
        Return (Kennung And evrovanProjektauftrag.TypEvrovanPositionKennung.Eventual) <> 0
    End Function

    Public Shared Function AB_Pos_I(ByVal Kennung As Integer) As Boolean
        '128=PosKz_Ignorieren
        Return (Kennung And evrovanProjektauftrag.TypEvrovanPositionKennung.Ignorieren) = evrovanProjektauftrag.TypEvrovanPositionKennung.Ignorieren
    End Function

    Public Shared Function AB_Pos_F(ByVal Kennung As Integer) As Boolean
        '512=PosKz_Fixpreis
        Return (Kennung And evrovanProjektauftrag.TypEvrovanPositionKennung.Fixpreis) = evrovanProjektauftrag.TypEvrovanPositionKennung.Fixpreis
    End Function

    Public Shared Function AB_Pos_LangtextDrucken(ByVal Kennung As Integer) As Boolean
        '64=PosKz_LangtextAusgeben
        Return (Kennung And evrovanProjektauftrag.TypEvrovanPositionKennung.LangtextAusgeben) = evrovanProjektauftrag.TypEvrovanPositionKennung.LangtextAusgeben
    End Function

    ''' <summary>
    ''' True only when both the package-start bit 4 and the detail bit 256 are set: 260 (BD) gives
    ''' True, 256 alone False.
    ''' </summary>
    Public Shared Function AB_PaketEinzelpreiseDrucken(ByVal Kennung As Integer) As Boolean
        Return (Kennung And evrovanProjektauftrag.TypEvrovanPositionKennung.PaketAnfang) <> 0 _
            And (Kennung And evrovanProjektauftrag.TypEvrovanPositionKennung.PaketMitDetails) <> 0
    End Function

    Public Shared Function AB_IsPaketAnfang(ByVal Kennung As Integer) As Boolean
        '4=PosKz_PaketAnfang
        Return (Kennung And evrovanProjektauftrag.TypEvrovanPositionKennung.PaketAnfang) <> 0
    End Function

    Public Shared Function AB_IsPaketEnde(ByVal Kennung As Integer) As Boolean
        '1=PosKz_PaketEnde
        Return (Kennung And evrovanProjektauftrag.TypEvrovanPositionKennung.PaketEnde) <> 0
    End Function

    ''' <summary>
    ''' Also needs the package-start bit: 6 (BO) gives True, 2 alone False.
    ''' </summary>
    Public Shared Function AB_PaketOhneEinzelArtikel(ByVal Kennung As Integer) As Boolean
        '2=PosKz_PaketOhneEinzelartikel
        Return (Kennung And evrovanProjektauftrag.TypEvrovanPositionKennung.PaketAnfang) <> 0 _
            And ((Kennung And evrovanProjektauftrag.TypEvrovanPositionKennung.PaketOhneEinzelartikel) <> 0)
    End Function

    Public Shared Function AB_EinzelArtikelMitLangtext(ByVal Kennung As Integer) As Boolean
        ' PosKz_LangtextAusgeben = 64
        AB_EinzelArtikelMitLangtext = (Kennung And evrovanProjektauftrag.TypEvrovanPositionKennung.LangtextAusgeben) <> 0
    End Function

    Public Shared Function AB_IsPauschalArtikel(ByVal Kennung As Integer) As Boolean
        ' PosKz_pauschal = 32
        Return (Kennung And evrovanProjektauftrag.TypEvrovanPositionKennung.Pauschal) = evrovanProjektauftrag.TypEvrovanPositionKennung.Pauschal
    End Function

    Public Shared Function AB_IsFixpreisArtikel(ByVal Kennung As Integer) As Boolean
        ' PosKz_Fixpreis = 512
        Return (Kennung And evrovanProjektauftrag.TypEvrovanPositionKennung.Fixpreis) = evrovanProjektauftrag.TypEvrovanPositionKennung.Fixpreis
    End Function

    Public Shared Function AB_OhneBerechnung(ByVal Kennung As Integer) As Boolean
        ' PosKz_OhneVerrechnung = 1024
        Return (Kennung And evrovanProjektauftrag.TypEvrovanPositionKennung.OhneVerrechnung) = evrovanProjektauftrag.TypEvrovanPositionKennung.OhneVerrechnung
    End Function

    Public Shared Function AB_Kulanz(ByVal Kennung As Integer) As Boolean
        ' PosKz_Kulanz = 4096
        Return (Kennung And evrovanProjektauftrag.TypEvrovanPositionKennung.Kulanz) = evrovanProjektauftrag.TypEvrovanPositionKennung.Kulanz
    End Function

    Public Shared Function AB_Garantie(ByVal Kennung As Integer) As Boolean
        ' PosKz_Garantie = 8192
        Return (Kennung And evrovanProjektauftrag.TypEvrovanPositionKennung.Garantie) = evrovanProjektauftrag.TypEvrovanPositionKennung.Garantie
    End Function

    Public Shared Function AB_Gewaehrleistung(ByVal Kennung As Integer) As Boolean
        ' PosKz_Gewaehrleistung = 16384
        Return (Kennung And evrovanProjektauftrag.TypEvrovanPositionKennung.Gewaehrleistung) = evrovanProjektauftrag.TypEvrovanPositionKennung.Gewaehrleistung
    End Function

    Public Shared Function SetProjekteTabelle(ByVal objCon As SqlClient.SqlConnection, ByVal AuftragNr As String, ByVal Status As Integer, _
                      ByVal Betrag As Double, ByVal Nr As String, ByVal DruckDatum As Date) As Boolean

        ' Writes the printed document into the Projekte row whose ProjektNr equals AuftragNr.
        ' Delivery notes, instalment invoices, credit notes, blanks and material demand set a flag
        ' to 1. Offers and order confirmations store date and amount, and the final invoice also
        ' stores its number, all as parameters. Other statuses return False without an update.
        Dim cmd As New SqlClient.SqlCommand()
        Dim sql As String = ""
        ' Each failing statement resumes at the next one, so a failed update still reaches Return
        ' True. The handler is entered only on an error.
        On Error GoTo fehler
        If Status = evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein Then
            sql = "Lieferschein=1"
        ElseIf Status = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Then
            sql = "Abschlagrechnungen=1"
        ElseIf Status = evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift Then
            sql = "Gutschriften=1"
        ElseIf Status = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
            sql = "SchlußrechnungDatum=@SRD,SchlußrechnungBetrag=@SRB,SchlußrechnungRechnNr=@SRN"
            cmd.Parameters.Add("@SRD", SqlDbType.DateTime)
            cmd.Parameters.Add("@SRB", SqlDbType.Float)
            cmd.Parameters.Add("@SRN", SqlDbType.VarChar, 10)
            cmd.Parameters("@SRD").Value = DruckDatum
            cmd.Parameters("@SRB").Value = Betrag
            cmd.Parameters("@SRN").Value = Nr
        ElseIf Status = evrovanProjektauftrag.StatusAngebot Then
            sql = "AngebotDatum=@AD,AngebotBetrag=@AB"
            cmd.Parameters.Add("@AD", SqlDbType.DateTime)
            cmd.Parameters.Add("@AB", SqlDbType.Float)
            cmd.Parameters("@AD").Value = DruckDatum
            cmd.Parameters("@AB").Value = Betrag
        ElseIf Status = evrovanProjektauftrag.StatusBlankett Then
            sql = "Blankett=1"
        ElseIf Status = evrovanProjektauftrag.StatusMaterialBedarf Then
            sql = "Materialbedarf=1"
        ElseIf Status = evrovanProjektauftrag.StatusAuftragBestätigung Then
            sql = "AuftragDatum=@AD,AuftragBetrag=@AB"
            cmd.Parameters.Add("@AD", SqlDbType.DateTime)
            cmd.Parameters.Add("@AB", SqlDbType.Float)
            cmd.Parameters("@AD").Value = DruckDatum
            cmd.Parameters("@AB").Value = Betrag
        Else
            Return False
        End If
        cmd.Connection = objCon
        cmd.CommandType = CommandType.Text
        ' ExecuteNonQuery needs objCon to be open. AuftragNr goes into the SQL text through
        ' SqlText.
        cmd.CommandText = "UPDATE Projekte SET " & sql & " WHERE ProjektNr='" & SqlText(AuftragNr) & "'"
        cmd.ExecuteNonQuery()
        Return True
fehler:
        Resume Next
    End Function

End Class
