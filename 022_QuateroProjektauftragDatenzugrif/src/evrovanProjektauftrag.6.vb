' Shared helpers that turn an OZ mask into a '#'/'.' pattern and format OZ strings with it, read
' the largest running counter of an order through stored procedures, and copy an order's rows and
' addresses between connections. The copy helpers work as a chain: a table descriptor supplies
' table name, temp name and ignored fields, SetInsertCommand builds one parameterized INSERT from
' a source and a destination schema, and the callers reuse that command for every source row by
' only swapping parameter values. SpalteNichtKopieren, IgnoreFeld and ReplacePar must agree
' between building and filling the command, because parameters are looked up by the sanitized
' column name. CopyAuftrag is the same-database entry point and hands the work to
' CopyAuftragFromDBToDB before removing one kind of SonstDaten row.
Option Compare Text
Option Strict On
Option Explicit On
Imports System.Collections.ObjectModel
Imports System.Data.SqlClient
Imports System.Text
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.evrovanDb
Imports Microsoft.Win32
Imports Quatero.Basis.IxmeTo
Imports System.Windows.Forms

Partial Public Class evrovanProjektauftrag

#Region "Oz"
    ''' <summary>
    ''' Wandelt die gegebene Maske in das Format um das das WPF Suchfeld verwendet
    ''' </summary>
    ''' <param name="OZMaske"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function OZMaskeWPFFormat(ByVal OZMaske As String) As String
        Dim i As Integer
        Dim S As String
        Dim Trenner As String = ""

        'Bei einer wahlfreien Maske wird ein leerer String zurückgegeben
        If OZMaske = OZ_WahlFrei Then Return ""

        ' Each mask character appends one '#', and a '.' is inserted wherever the character
        ' differs from the one before, so runs of equal characters become groups: mask "1122333"
        ' appends "##.##.###".
        Dim StringFormat As New StringBuilder(StatusMaterialBedarf)
        ' Trenner starts as the first mask character, so no dot leads the pattern; an empty mask
        ' runs no iterations and yields nothing.
        Trenner = Microsoft.VisualBasic.Left(OZMaske, 1)
        For i = 1 To Len(OZMaske)
            If Mid(OZMaske, i, 1) <> Trenner And Mid(OZMaske, i, 1) <> "" Then
                StringFormat.Append(".")
                Trenner = Mid(OZMaske, i, 1)
            End If
            StringFormat.Append("#")
        Next
        Return StringFormat.ToString
    End Function
    ''' <summary>
    ''' Formartiert eine OZ entsprechend der gegebenen Maske
    ''' </summary>
    ''' <param name="OZ"></param>
    ''' <param name="OZMaske"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function FormatiereOZ(ByVal OZ As String, ByVal OZMaske As String) As String
        Dim i As Integer
        Dim PotentiellerTrenner As String = Microsoft.VisualBasic.Left(OZMaske, 1)
        Dim Trenner As String = ""
        Dim z As New Integer
        z = 1
        Dim Str As New StringBuilder(StatusMaterialBedarf)
        Dim j As Integer
        ' j walks the OZ and z walks the pattern; each '#' takes one OZ character, and at a '.'
        ' the dot plus the current OZ character are appended while z skips both the dot and the
        ' '#' just filled. Example: OZ "1234" with mask "1122" gives pattern "##.##": '1', '2',
        ' then at z=3 ".3" with z moving to 5, then '4', result "12.34".
        Dim TMaske As String = OZMaskeWPFFormat(OZMaske)
        j = 1
        ' The loop ends at whichever string runs out first; a pattern shorter than the OZ leaves
        ' characters for the tail step below.
        While j <= OZ.Length AndAlso z <= TMaske.Length
            If Mid(TMaske, z, 1) = "." Then
                If Mid(OZ, j, 1) <> "." Then
                    Str.Append(".")
                    Str.Append(Mid(OZ, j, 1))
                    z += 1
                End If
            Else
                Str.Append(Mid(OZ, j, 1))
            End If
            z += 1
            j += 1
        End While
        ' Characters beyond the pattern are appended unchanged, at most 20 of them: OZ "123456"
        ' with mask "1122" leaves j=5 after the loop and gives "12.3456". A free mask produces an
        ' empty pattern, so the loop never runs and the OZ is copied from its first character.
        If j <= OZ.Length Then
            Str.Append(Mid(OZ, j, 20))
        End If
        Return Str.ToString
    End Function

#End Region
    ''' <summary>
    ''' Passes both arguments straight to UtilDouble.SetNachkomma and returns its result unchanged.
    ''' </summary>
    Public Shared Function SetNachkomma(ByVal d As Double, ByVal N As Integer) As Double
        Return Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(d, N)
    End Function
#Region "ZugriffsTest"

#End Region
#Region "ZählerFunktionen"
    Public Shared Function AB_GetGrösstenZählerVonAllen_WPF(ByVal objCon As SqlConnection, ByVal AuftragNr As String) As Integer
        Dim objCmd As New SqlCommand()

        'UPGRADE_WARNING: Dieses Debug-Objekt ist nur während der Codeausführung im EntwicklungsmodusVerfügbar. Aktualisieren und testen Sie den Code. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="DFCDE711-9694-47D7-9C50-45A99CD8E91E"'
        Debug.Print("AB_GetGrösstenZählerVonAllen_WPF")

        ' For the two error numbers tested at L1, control jumps to L0 and the function ends
        ' without a return value, which for Integer yields 0; any other error resumes at the
        ' statement after the failing one.
        On Error GoTo L1

        objCmd.Connection = objCon
        objCmd.CommandText = "AB_GetGroesstenZaehler_WPF"
        objCmd.CommandType = CommandType.StoredProcedure

        ' The size of the VarChar parameter is taken from StatusBlankett.
        objCmd.Parameters.Add("@AuftragNr", SqlDbType.VarChar, StatusBlankett)
        objCmd.Parameters("@AuftragNr").Value = AuftragNr
        objCmd.Parameters.Add("@Zaehler", SqlDbType.Int)
        objCmd.Parameters("@Zaehler").Value = 0
        objCmd.Parameters.Add("@ResultZaehler", SqlDbType.Int)
        ' The direction has to be set before execution; an Input-only parameter would not receive
        ' the value the procedure writes back.
        objCmd.Parameters("@ResultZaehler").Direction = ParameterDirection.InputOutput
        objCmd.Parameters("@ResultZaehler").Value = 0

        objCmd.ExecuteNonQuery()
        Return CInt(objCmd.Parameters("@ResultZaehler").Value)

L0:
        objCmd = Nothing
        Exit Function

L1:
        If Err.Number = -2147217900 Or Err.Number = 3265 Then
            Resume L0
        Else
            Resume Next
            Resume
        End If
    End Function
    ''' <summary>
    ''' Gibt den grössten LfdZähler aus allen Positionstabellen des Auftrages zurück
    ''' Wird benötigt für einzelpositionszuordnung
    ''' </summary>
    ''' <param name="objCon"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function AB_GetGrösstenZählerVonAllen(ByVal objCon As SqlConnection) As Integer
        ' Same pattern as the _WPF variant but without @AuftragNr, so the procedure alone decides
        ' which positions it searches; the answer again arrives in @ResultZaehler.
        Dim objCmd As New SqlCommand()

        'UPGRADE_WARNING: Dieses Debug-Objekt ist nur während der Codeausführung im Entwicklungsmodus VerfügbarAktualisieren und testen Sie den Code. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="DFCDE711-9694-47D7-9C50-45A99CD8E91E"'
        Debug.Print("AB_GetGrösstenZählerVonAllen")

        ' As above, the two tested error numbers end the function with the Integer default 0, and
        ' any other error continues with the next statement.
        On Error GoTo L1

        objCmd.Connection = objCon
        objCmd.CommandType = CommandType.StoredProcedure
        objCmd.CommandText = "AB_GetGroesstenZaehler"

        objCmd.Parameters.Add("@Zaehler", SqlDbType.Int)
        objCmd.Parameters("@Zaehler").Value = 0

        objCmd.Parameters.Add("@ResultZaehler", SqlDbType.Int)
        objCmd.Parameters("@ResultZaehler").Direction = ParameterDirection.InputOutput
        objCmd.Parameters("@ResultZaehler").Value = 0
        objCmd.ExecuteNonQuery()

        Return CInt(objCmd.Parameters("@ResultZaehler").Value)
L0:
        objCmd = Nothing
        Exit Function
L1:
        If Err.Number = -2147217900 Or Err.Number = 3265 Then
            Resume L0
        Else
            Resume Next
            Resume
        End If

    End Function

#End Region

#Region "Kopier Funktionen"
    ''' <summary>
    ''' Zeitmarke and EchterZähler are never copied in any table, and ID is skipped only in tables
    ''' whose name contains Auftrag_Positionen_Dateilinks. Under Option Compare Text the equality
    ''' tests ignore case, so "zeitmarke" is skipped as well.
    ''' </summary>
    Private Shared Function SpalteNichtKopieren(ByVal TabName As String, ByVal FeldName As String) As Boolean
        If FeldName = "Zeitmarke" OrElse FeldName = "EchterZähler" Then
            Return True
        ElseIf InStr(TabName, "Auftrag_Positionen_Dateilinks", CompareMethod.Text) > 0 Then
            Return FeldName = "ID"
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Builds but does not execute an INSERT into the real or temp table of ZielTabelle. objCmd is
    ''' replaced ByRef with a fresh command, so the caller's variable and the return value are the
    ''' same object and any Connection set before is gone. Parameter values are seeded from the
    ''' first source row, so objDTSrc needs at least one row; callers then overwrite the values row
    ''' by row.
    ''' </summary>
    Private Shared Function SetInsertCommand(ByRef objCmd As SqlCommand, ByVal ZielTabelle As evrovanProjektauftragTabelle, ByVal ZielIstTempTabelle As Boolean, _
                                ByVal objDTSrc As DataTable, ByVal objDTDest As DataTable) As SqlCommand
        Dim QueryFelder As String = ""      ' "INSERT INTO ZielTab (Felder.....) VALUES(...)" 
        Dim QueryValues As String = ""      'der hintere Teil des Queries 
        objCmd = New SqlCommand()
        objCmd.CommandType = CommandType.Text
        Dim TabName As String
        If ZielIstTempTabelle Then
            TabName = ZielTabelle.GetTempName
        Else
            TabName = ZielTabelle.TabellenName
        End If
        Dim DC As DataColumn
        For Each DC In objDTSrc.Columns
            ' A source column is taken only if the descriptor does not ignore it, the destination
            ' has a column of the same name and SpalteNichtKopieren lets it through.
            If Not ZielTabelle.IgnoreFeld(DC.ColumnName) AndAlso objDTDest.Columns.Contains(DC.ColumnName) AndAlso Not SpalteNichtKopieren(TabName, DC.ColumnName) Then
                ' TimeSpan and Guid columns, and identity columns on either side, are left out of
                ' the INSERT entirely.
                If DC.DataType <> GetType(TimeSpan) AndAlso DC.DataType <> GetType(System.Guid) AndAlso Not DC.AutoIncrement AndAlso Not objDTDest.Columns(DC.ColumnName).AutoIncrement Then
                    ' Field names are bracketed so spaces or other characters stay valid SQL,
                    ' while parameter names go through ReplacePar; both lists grow in the same
                    ' step, so the n-th field always pairs with the n-th value.
                    QueryValues += "@" & ReplacePar(DC.ColumnName) & ","
                    QueryFelder += "[" + DC.ColumnName + "],"
                    'ACHTUNG SqlDb dates kennen nur von 1753-9999; wenn DB Tab andere Datumsfelder benötigt = TEXT; 
                    If objDTDest.Columns(DC.ColumnName).DataType Is GetType(System.DateTime) Then
                        If IsDBNull(objDTSrc.Rows(0).Item(DC.ColumnName)) Then
                            objCmd.Parameters.Add(New SqlParameter("@" & ReplacePar(DC.ColumnName), New DateTime(599265216000000000))) '1900
                        Else
                            objCmd.Parameters.Add(New SqlParameter("@" & ReplacePar(DC.ColumnName), CDate(objDTSrc.Rows(0).Item(DC.ColumnName))))
                        End If
                    Else
                        objCmd.Parameters.Add(New SqlParameter("@" & ReplacePar(DC.ColumnName), objDTSrc.Rows(0).Item(DC.ColumnName)))
                    End If
                End If
            End If
        Next

        Dim DCDest As DataColumn
        ' A destination column that the source lacks entirely gets a literal 0 when it is integer,
        ' floating, long or boolean, so the new row carries an explicit 0 there; columns of other
        ' types are left out of the INSERT.
        For Each DCDest In objDTDest.Columns
            If Not objDTSrc.Columns.Contains(DCDest.ColumnName) Then
                Select Case DCDest.DataType
                    Case GetType(Integer), GetType(Short), GetType(Byte), GetType(SByte), GetType(Double), GetType(Long), GetType(Boolean)
                        QueryValues += "0,"
                        QueryFelder += "[" + DCDest.ColumnName + "],"
                End Select
            End If
        Next

        ' Cuts the trailing comma from both lists; if no column qualified at all, the length is 0,
        ' Left receives -1 and raises an ArgumentException.
        QueryValues = Microsoft.VisualBasic.Left(QueryValues, QueryValues.Length - 1)
        QueryFelder = Microsoft.VisualBasic.Left(QueryFelder, QueryFelder.Length - 1)
        objCmd.CommandText = "INSERT INTO " + TabName + " (" + QueryFelder + ") VALUES(" + QueryValues + ")"
        Return objCmd
    End Function
    ''' <summary>
    ''' Maps space, '/', '(' and ')' to '_' so a column name can serve as a parameter name: "Anzahl
    ''' (Stk)" becomes "Anzahl__Stk_". Two columns that differ only in these characters would map to
    ''' the same parameter name.
    ''' </summary>
    Private Shared Function ReplacePar(ByVal P As String) As String
        Return Replace(Replace(Replace(Replace(P, " ", "_"), "/", "_"), "(", "_"), ")", "_")
    End Function
    ''' <summary>
    ''' Copies every row of one order from one table into that table's temp copy on ZielCon: the
    ''' temp table is created empty with the real table's columns, the source rows are read through
    ''' QuellCon, and one INSERT is built once and executed per source row with only its parameter
    ''' values changed.
    ''' </summary>
    Private Shared Sub CopyAuftragDatasets(ByVal objT As evrovanProjektauftragTabelle, ByVal QuellCon As SqlConnection, ByVal ZielCon As SqlConnection, ByVal QuellAuftragNr As String)
        Dim objQuellDTAuftragZeile As DataTable
        Dim objZielDTAuftragZeile As DataTable
        Dim objCmd As New SqlCommand

        Try

        Catch ex As Exception

        End Try

        objCmd.CommandType = CommandType.Text
        objCmd.Connection = ZielCon
        ' SELECT TOP 1 ... INTO creates the temp table with the real table's columns and the
        ' DELETE empties it again; the temp table must not exist yet on ZielCon, or SELECT INTO
        ' fails.
        objCmd.CommandText = "SELECT TOP 1 * INTO " + objT.GetTempName + " FROM " + objT.TabellenName
        objCmd.ExecuteNonQuery()
        objCmd.CommandText = "DELETE FROM " + objT.GetTempName
        objCmd.ExecuteNonQuery()

        ' Single quotes in the order number are doubled so it stays one SQL string literal.
        objQuellDTAuftragZeile = OpenDataset(QuellCon, "SELECT * FROM " & objT.TabellenName & " WHERE " & objT.FeldAuftragNr & "='" & Replace(QuellAuftragNr, "'", "''") & "'").Tables(0)
        If objQuellDTAuftragZeile.Rows.Count > 0 Then
            ' Read only for its schema; the temp table is empty at this point, which is enough for
            ' SetInsertCommand's column checks.
            objZielDTAuftragZeile = OpenDataset(ZielCon, "SELECT * FROM " + objT.GetTempName & "").Tables(0)
            SetInsertCommand(objCmd, objT, True, objQuellDTAuftragZeile, objZielDTAuftragZeile)
            Dim DR As DataRow
            ' SetInsertCommand replaced objCmd with a new command without a connection, so ZielCon
            ' has to be attached again before executing.
            objCmd.Connection = ZielCon
            For Each DR In objQuellDTAuftragZeile.Rows
                ' Execute command
                For Each DC As DataColumn In objQuellDTAuftragZeile.Columns
                    If Not SpalteNichtKopieren(objT.TabellenName, DC.ColumnName) AndAlso Not objT.IgnoreFeld(DC.ColumnName) Then
                        ' Only columns that made it into the INSERT have a parameter; the Contains
                        ' check skips the rest, such as Guid or identity columns.
                        If objCmd.Parameters.Contains("@" & ReplacePar(DC.ColumnName)) Then
                            objCmd.Parameters("@" & ReplacePar(DC.ColumnName)).Value = DR.Item(DC.ColumnName)
                        End If
                    End If
                Next
                objCmd.ExecuteNonQuery()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Kopiert bzw. Füllt die Adressen
    ''' </summary>
    ''' <param name="AdrKundeKopieren"></param>
    ''' <param name="QuellCon"></param>
    ''' <param name="ZielCon"></param>
    ''' <param name="AdrNr"></param>
    ''' <param name="QuellAuftragNr"></param>
    ''' <param name="ZielAuftragNr"></param>
    ''' <param name="LetztEingegebeneAdrNummer"></param>
    ''' <remarks></remarks>
    Private Shared Sub CopyAdressdaten(ByVal AdrKundeKopieren As TypProjektAdrKopieroption, ByVal QuellCon As SqlConnection, ByVal ZielCon As SqlConnection, _
           ByVal AdrNr As Integer, ByVal QuellAuftragNr As String, ByVal ZielAuftragNr As String, _
                ByVal LetztEingegebeneAdrNummer As Integer, ByVal strAdrUpdQuellFields As String, ByVal ZielGruppe_AuftragAdr As Integer, ByVal AdrTabelle As evrovanProjektauftragTabelle)
        Dim DTQ As DataTable
        Dim ZielDTAuftragAdr As DataTable
        Dim objCmd As SqlCommand

        ' Reads the group-1 address AdrNr from QuellCon with exactly the columns in
        ' strAdrUpdQuellFields; the two copy options insert it into Adressen on ZielCon,
        ' KopierenInAuftragAdr writes it as an Auftrag_Adr row of ZielAuftragNr, and any other
        ' option changes nothing.
        DTQ = OpenDataset(QuellCon, "SELECT " & strAdrUpdQuellFields & " FROM Adressen WHERE Nummer=" & AdrNr & " AND Adressen.Gruppe=1 ").Tables(0)
        If AdrKundeKopieren = TypProjektAdrKopieroption.KopierenÜberschreiben OrElse AdrKundeKopieren = TypProjektAdrKopieroption.KopierenNeueAdrNr Then
            ZielDTAuftragAdr = OpenDataset(ZielCon, "SELECT TOP 1 * FROM Adressen WHERE Gruppe=1 AND Nummer=" & AdrNr).Tables(0)
            ' If the target already holds a group-1 address with this number, nothing is inserted,
            ' even with KopierenÜberschreiben or KopierenNeueAdrNr.
            If ZielDTAuftragAdr.Rows.Count > 0 Then
                Exit Sub
            End If
            objCmd = Nothing
            ' The target table is used only for its schema here. The source query must have found
            ' the address, because SetInsertCommand seeds its parameters from the first row.
            SetInsertCommand(objCmd, AdrTabelle, False, DTQ, ZielDTAuftragAdr)

            objCmd.Connection = ZielCon
            Dim DR As DataRow
            For Each DR In DTQ.Rows
                ' Unlike CopyAuftragDatasets there is no Contains check, so every column in
                ' strAdrUpdQuellFields must have passed SetInsertCommand's filters, or the
                ' parameter lookup throws.
                For Each DC As DataColumn In DTQ.Columns
                    If DC.ColumnName = "Nummer" AndAlso AdrKundeKopieren = TypProjektAdrKopieroption.KopierenNeueAdrNr Then
                        ' For a new number, Adr_FreieNummerSuchen runs on ZielCon with group 1 and
                        ' LetztEingegebeneAdrNummer, and the first cell of its first result row
                        ' becomes Nummer.
                        Dim ds As DataSet = OpenDataset(ZielCon, "EXECUTE Adr_FreieNummerSuchen 1," & CStr(LetztEingegebeneAdrNummer))
                        objCmd.Parameters("@" & ReplacePar(DC.ColumnName)).Value = ds.Tables(0).Rows(0).Item(0)
                    Else
                        objCmd.Parameters("@" & ReplacePar(DC.ColumnName)).Value = DR.Item(DC.ColumnName)
                    End If
                Next
                objCmd.ExecuteNonQuery()
            Next

        ElseIf AdrKundeKopieren = TypProjektAdrKopieroption.KopierenInAuftragAdr Then
            ' Rows(0) is read outside the Try, so a missing source address raises here; failures
            ' inside the Try, such as a column absent from strAdrUpdQuellFields, are swallowed and
            ' no Auftrag_Adr row is written.
            Dim DRAdr As DataRow = DTQ.Rows(0)
            Try
                Dim Adapt As New tblAuftrag_AdrTableAdapters.Auftrag_AdrTableAdapter(ZielCon)
                ' The row is stored under ZielGruppe_AuftragAdr and ZielAuftragNr while the
                ' address's own Gruppe and Nummer are passed along; a null MandatsDatum is
                ' replaced by 31.12.1899.
                Adapt.Insert(CType(ZielGruppe_AuftragAdr, Byte), ZielAuftragNr, DRAdr("Suchname").ToString, DRAdr("Anrede").ToString, DRAdr("Name1").ToString, _
                                    DRAdr("Name2").ToString, DRAdr("Strasse").ToString, DRAdr("Land").ToString, DRAdr("PLZ").ToString, DRAdr("Ort").ToString, DRAdr("Telefon").ToString, _
                                                 DRAdr("Fax").ToString, DRAdr("Bemerkung").ToString, DRAdr("ZuHänden").ToString, DRAdr("Name3").ToString, _
                                                 "", DRAdr("Land").ToString, "", "", DRAdr("eMail").ToString, _
                                                  DRAdr("UStIdNr").ToString, DRAdr("Bankname").ToString, DRAdr("IBAN").ToString, DRAdr("BIC").ToString, _
                                                    CType(IIf(IsDBNull(DRAdr("MandatsDatum")), CType("31.12.1899", Date), DRAdr("Mandatsdatum")), Date?), DRAdr("MandatsNummer").ToString, _
                                                    CInt(DRAdr("AuftragStatus")), DRAdr("SonstKey").ToString, CType(DRAdr("Gruppe"), Byte), CType(DRAdr("Nummer"), Integer), _
                                                    False, DRAdr("KontoInhaber").ToString, DRAdr("Handy").ToString, CType(DRAdr("Steuernummer"), String))
                Adapt = Nothing
            Catch ex As Exception

            End Try

        End If
    End Sub
    ''' <summary>
    ''' Kopiert diie Daten aus einem Auftrag in einen anderem Auftrag. 
    ''' ###Achtung bei InsertOnly : es wird kein Datensatz kopiert, wenn der Primarykey bereits vorhanden ist
    ''' ######################
    ''' Im Feld ProjektSachbearbeiter und 'Schlagwort' der Postitionen post  stehen Adress-Nummern
    ''' Bei angebotskopie werden die Anzahl Lfd. Zähler nicht neu vergeben, WENN die Kopie an keine Abrechnung 
    ''' gebunden ist.
    ''' Das Kopieren der Stammdaten eines Auftrages besteht teils aus einem Template Query, das aus den einzelnen Tabellen
    ''' einen Loop Query generiert
    ''' </summary>
    ''' <param name="QuellAuftragNr"></param>
    ''' <param name="ZielAuftragNr"></param>
    ''' <param name="AngebotKopieren"></param>
    ''' <param name="AuftragKopieren"></param>
    ''' <param name="AufmassKopieren"></param>
    ''' <param name="Entsperren"></param>
    ''' <param name="AdrKundeKopieren"></param>
    ''' <param name="AdrProjektKopieren"></param>
    ''' <param name="AdrBauherrKopieren"></param>
    ''' <param name="AdrPostanschriftKopieren"></param>
    ''' <param name="LetztEingegebeneAdrNummer"></param>
    ''' <param name="ROWGUIDsErhalten"></param>
    ''' <param name="AbRechKopieren"></param>
    ''' <param name="LieferscheinKopieren"></param>
    ''' <param name="GutschriftKopieren"></param>
    ''' <remarks></remarks>
    Public Shared Sub CopyAuftrag(ByVal Con As SqlConnection, ByVal QuellAuftragNr As String, ByVal ZielAuftragNr As String, ByVal AngebotKopieren As Boolean, _
                        ByVal AuftragKopieren As Boolean, _
        ByVal ABRechKopieren As Integer, ByVal LieferscheinKopieren As Integer, ByVal GutschriftKopieren As Integer, _
                                  ByVal AufmassKopieren As Boolean, ByVal RALDERELKopieren As Boolean, ByVal Entsperren As Boolean, _
        ByVal AdrKundeKopieren As Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypProjektAdrKopieroption, ByVal AdrProjektKopieren As Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypProjektAdrKopieroption, _
                           ByVal AdrBauherrKopieren As Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypProjektAdrKopieroption, ByVal AdrPostanschriftKopieren As Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypProjektAdrKopieroption, ByVal LetztEingegebeneAdrNummer As Integer, ByVal ROWGUIDsErhalten As Boolean)

        ' Source and target are the same connection and database, so the order's data is copied
        ' within it from QuellAuftragNr to ZielAuftragNr.
        CopyAuftragFromDBToDB(Con, Con, Con.Database, QuellAuftragNr, Con.Database, ZielAuftragNr, AngebotKopieren, AuftragKopieren, ABRechKopieren, LieferscheinKopieren, GutschriftKopieren, AufmassKopieren, RALDERELKopieren, Entsperren, True, _
                             AdrKundeKopieren, AdrProjektKopieren, AdrBauherrKopieren, AdrPostanschriftKopieren, LetztEingegebeneAdrNummer, ROWGUIDsErhalten)

        ' Afterwards the target order's SonstDaten rows with WertID 8 are removed; the order
        ' number is cut to 20 characters and its quotes doubled for the literal.
        SqlConnect.RunSql("DELETE FROM Auftrag_Positionen_SonstDaten WHERE AuftragNr='" & Replace(Microsoft.VisualBasic.Left(ZielAuftragNr, 20), "'", "''") & "' AND WertID=" & CStr(8))
    End Sub
    ''' <summary>
    ''' Returns descriptors for the tables belonging to an order, in a fixed sequence; one-argument
    ''' constructors rely on the descriptor's defaults, the others pass a key column and up to two
    ''' name arrays. Aufmaß tables join only when AufmassKopieren is True and the project cost
    ''' tables only when KostenüberwachungKopieren is True, while the RALDEREL tables are always
    ''' listed.
    ''' </summary>
    Private Shared Function GetProjektauftragTabellen(ByVal AuftragKopieren As Boolean, ByVal AufmassKopieren As Boolean, ByVal RechNrKopieren As Boolean, ByVal KostenüberwachungKopieren As Boolean) As Collection(Of evrovanProjektauftragTabelle)
        Dim C As New Collection(Of evrovanProjektauftragTabelle)

        C.Add(New evrovanProjektauftragTabelle("Projekte", "ProjektNr"))
        ' When RechNrKopieren is False, Auftrag gets a fourth-argument list holding RechnungNr,
        ' plus Anzeige_AuftragNr when AuftragKopieren is False; this is the only use of
        ' AuftragKopieren here. IIf evaluates both arrays but returns only the chosen one.
        If RechNrKopieren Then
            C.Add(New evrovanProjektauftragTabelle("Auftrag", "AuftragNr"))
        Else
            C.Add(New evrovanProjektauftragTabelle("Auftrag", "AuftragNr", _
                                                New String() {""}, CType(IIf(AuftragKopieren, New String() {"RechnungNr"}, New String() {"Anzeige_AuftragNr", "RechnungNr"}), String())))
        End If
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Leiharbeiter"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Kostenstellen"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_ZuschlagGruppen"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Adr"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Druckdatum"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Rundungstabelle", "AuftragNr", New String() {}, New String() {"ID"}))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_SonstDaten"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_GAEB_Daten"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_GAEB_ZusText"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_GAEB-Ausführung26er", "Aus26_AuftragNr"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_GAEB-Ausführung41er", "Aus41_AuftragNr"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_GAEB-Ausführung42er", "Aus42_AuftragNr"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_GAEB-Langtexte", "Lang_AuftragNr"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_GAEB-Mengenaufteilung", "MA_AuftragNr"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_GAEB-TextManager", "Hinweis_AuftragNr"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_GAEB-Vertrag", "GAEBVertrag_AuftragNr"))

        C.Add(New evrovanProjektauftragTabelle("Auftrag_Texte"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Positionen_Dateilinks"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Angebote"))
        ' Position tables list their LfdZaehler-type columns in the third argument, which is why
        ' their key column AuftragNr is spelled out explicitly.
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Positionen_Angebot", "AuftragNr", New String() {"LfdZaehler", "VonLfdZaehler", "BisLfdZaehler"}))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Positionen_Angebot_NT", "AuftragNr", New String() {"LfdZaehler", "NachtragZuLfdZaehler"}))

        C.Add(New evrovanProjektauftragTabelle("Auftrag_Positionen", "AuftragNr", New String() {"LfdZaehler", "VonLfdZaehler", "BisLfdZaehler"}))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Positionen_HL"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Positionen_CU"))

        C.Add(New evrovanProjektauftragTabelle("Auftrag_Lieferschein", "Lieferschein_AuftragNr"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Positionen_Lieferscheine", "AuftragNr", New String() {"LfdZaehler", "VonLfdZaehler", "BisLfdZaehler"}))

        C.Add(New evrovanProjektauftragTabelle("Auftrag_Gutschriften", "Gutschrift_AuftragNr"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Positionen_Gutschriften", "AuftragNr", New String() {"LfdZaehler", "VonLfdZaehler", "BisLfdZaehler"}))

        C.Add(New evrovanProjektauftragTabelle("Auftrag_Rechnungen", "Rechnung_AuftragNr"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Positionen_Rechnungen", "AuftragNr", New String() {"LfdZaehler", "VonLfdZaehler", "BisLfdZaehler"}))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_STLBBau"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_STLBBau_Details"))

        C.Add(New evrovanProjektauftragTabelle("Auftrag_Pos_Bemerkung_1"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Pos_Bemerkung_2"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Pos_UnterPos_1"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Pos_UnterPos_2"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Positionen_UPos_HL"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Positionen_UPos_CU"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Statuswechsel"))

        C.Add(New evrovanProjektauftragTabelle("Auftrag_Pos_RALDERELPos"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Pos_RALDERELPos_Angebot"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Pos_RALDERELPos_Gutschriften"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Pos_RALDERELPos_Lieferscheine"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Pos_RALDERELPos_Rechnungen"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Pos_RALDERELPos_UPos_1"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_Pos_RALDERELPos_UPos_2"))
        C.Add(New evrovanProjektauftragTabelle("Auftrag_MWSTSaetze"))

        C.Add(New evrovanProjektauftragTabelle("Kleinteil_Projekt_Verrechnung", "AuftragNr", New String() {"LfdZaehler"}))
        C.Add(New evrovanProjektauftragTabelle(cAuftrag_Positionen_SonstDaten, "AuftragNr", New String() {"LfdZaehler"}))

        If AufmassKopieren Then
            C.Add(New evrovanProjektauftragTabelle("Auftrag_Aufmaß", "Aufmass_AuftragNr"))
            C.Add(New evrovanProjektauftragTabelle("Auftrag_Aufmaß_Mengen", "Aufmaß_Mengen_AuftragNr", New String() {"Position_LfdZaehler"}))
            C.Add(New evrovanProjektauftragTabelle("Auftrag_Aufmass_Mengen_Details", "AuftragNr", New String() {"LfdZaehler"}))
            C.Add(New evrovanProjektauftragTabelle("Auftrag_Pos_AufmassApp_Link", "AuftragNr", New String() {"LfdZaehler"}))
        End If
        If KostenüberwachungKopieren Then
            C.Add(New evrovanProjektauftragTabelle("Projekt_Kostenstellen", "ProjektNr"))
            C.Add(New evrovanProjektauftragTabelle("Projekt_Kostenstellen_Kopf", "ProjektNr"))
        End If
        Return C
    End Function
    ''' <summary>
    ''' Linear search by ReinerTabellenName; Option Compare Text makes the match case-insensitive,
    ''' the first hit wins, and Nothing comes back when no descriptor matches.
    ''' </summary>
    Private Shared Function GetTabellenItem(ByVal T As Collection(Of evrovanProjektauftragTabelle), ByVal AName As String) As evrovanProjektauftragTabelle
        For Each obj As evrovanProjektauftragTabelle In T
            If obj.ReinerTabellenName = AName Then
                Return obj
            End If
        Next
        Return Nothing
    End Function
#End Region
End Class
