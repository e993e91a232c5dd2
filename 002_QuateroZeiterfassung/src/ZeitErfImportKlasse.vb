''' <summary>
''' Stores one time-recording entry as a row in ZF_Personal_Zeiten, filled from the public
''' properties. InsertInto first calls KstUndLABereitstellen, which loads the wage types and cost
''' centres for sickness, holiday and the four overtime categories into private fields. It then
''' swaps the cost centre for the one tied to the entry's wage type, looks up the hourly labour cost
''' for the address, and runs a parameterised insert. Rüstzeit entries use a shorter column list and
''' skip the swap. When cost monitoring is on and a cost centre is set, the new row is also booked
''' through ZeitErfKostenüberwachung.
''' </summary>
Public Class ZeitErfImportKlasse

#Region " Properties "

    Public Property AdrNr As Integer
    Public Property AdrGr As Integer
    Public Property Datum As Date
    Public Property strArt As String
    Public Property strProjektNr As String
    Public Property strVon As Date
    Public Property strBis As Date
    Public Property strPause As Double
    Public Property strStunden As Double
    Public Property strMulti As Double
    Public Property strLohn As Double
    Public Property strKST As String
    Public Property strLohnart As String
    Public Property strBemerkung As String
    Public Property strErfasser As String
    Public Property blnZA As Boolean
    Public Property blnÜStdBezahlt As Boolean
    Public Property blnÜberstunden As Boolean
    Public Property blnKrank As Boolean
    Public Property blnUrlaub As Boolean
    Public Property ÜKat As String
    Public Property Tag As String
    ''' <summary>
    ''' When True, InsertInto writes only the ten shared columns, adds only their parameters and
    ''' keeps the caller's cost centre.
    ''' </summary>
    Public Property isRüstzeit As Boolean = False
    ''' <summary>
    ''' Only has an effect when the final cost centre is non-empty; then the new row is also posted
    ''' as a cost booking.
    ''' </summary>
    Public Property isKostenUeberwachung As Boolean = False

#End Region

#Region " Methoden "

    ''' <summary>
    ''' Returns True only when the insert, and the cost booking if one is made, both succeed. Any
    ''' exception, including one from the lookups, yields False with no detail. strKST, ÜKat, Tag
    ''' and strLohn are overwritten on the instance, so a second call sees the changed values.
    ''' </summary>
    Public Function InsertInto() As Boolean
        Try
            ' Must run before the Select Case below, which compares against the fields this fills.
            ' A category with no matching row keeps its wage type at -1.
            KstUndLABereitstellen()
            Dim ins As New SqlClient.SqlCommand
            ins.Connection = ZeitErfConnect.SqlConnector.GetSqlCon


            Dim strIns As String
            ' Each placeholder in the chosen statement needs a matching parameter. The parameters
            ' guarded by Not isRüstzeit below are exactly the ones missing from this short form.
            If isRüstzeit Then
                strIns = "INSERT INTO [ZF_Personal_Zeiten] ([BuchungsDatum], [Menge], [LohnkostenEinzel], " &
                             " [Kostenstelle], [Lohnart], [Bemerkung], [Erfasser], [AdrNummer], [AdrGruppe], [ZA]) VALUES " &
                             "(@BuchungsDatum,@Menge,@LohnkostenEinzel,@Kst,@LA,@Bemerkung,@Erfasser,@AdrNr,@AdrGr,@ZA)"
            Else
                strIns = "INSERT INTO [ZF_Personal_Zeiten] ([Art],[ProjektNr],[BuchungsDatum], [Von], [Bis], [Pause], [Menge], [Multi], [LohnkostenEinzel], [Krank], [Urlaub], " &
                           "[Kostenstelle], [Lohnart], [Bemerkung], [Erfasser], [AdrNummer], " &
                           "[AdrGruppe], [ZA], [Überstunden], [ÜStdBezahlt], [ÜKat], [Tag]) VALUES " &
                           "(@Art,@ProjektNr,@BuchungsDatum,@Von,@Bis,@Pause,@Menge,@Multi,@LohnkostenEinzel,@Krank,@Urlaub,@Kst,@LA,@Bemerkung,@Erfasser,@AdrNr,@AdrGr,@ZA,@Überstunden,@ÜStdBezahlt,@ÜKat,@Tag)"
            End If

            If strKST Is Nothing Then
                strKST = ""
            End If
            ' In Visual Basic a Nothing string equals "", so both Nothing and an empty value
            ' become "0".
            If ÜKat = "" Then
                ÜKat = "0"
            End If
            If Tag = "" Then
                Tag = "0"
            End If

            Dim NeueID As Integer

            ' Maps the wage type to its category's cost centre. For example, if the sickness wage
            ' type was loaded as 300 and strLohnart is "300", strKST becomes the sickness cost
            ' centre. The cases are tested in order, so sickness wins if two categories share a
            ' number.
            If Not isRüstzeit Then
                Select Case strLohnart
                    Case intLA_Kra
                        strKST = strKst_Kra
                    Case intLA_Url
                        strKST = strKst_Url
                    Case intLA_Ü1
                        strKST = strKst_Ü1
                    Case intLA_Ü2
                        strKST = strKst_Ü2
                    Case intLA_Ü3
                        strKST = strKst_Ü3
                    Case intLA_Ü4
                        strKST = strKst_Ü4
                    ' Any other wage type keeps the cost centre the caller supplied.
                    Case Else
                End Select
            End If
            ' Always replaces any caller value with the looked-up hourly cost. That cost is stored
            ' per row and also becomes the net price of the cost booking.
            strLohn = fktLohnkostenErmitteln(AdrNr, AdrGr)
            ' Checked again because a wage type of "-1" matches a category that was never loaded,
            ' and that category's cost-centre field is still Nothing.
            If strKST Is Nothing Then
                strKST = ""
            End If
            ins.CommandText = strIns

            ins.Parameters.AddWithValue("@AdrNr", AdrNr)
            ins.Parameters.AddWithValue("@AdrGr", AdrGr)
            ' The parameters added only for non-Rüstzeit entries match the columns that appear
            ' only in the long statement. NZ turns Nothing strings into "".
            If Not isRüstzeit Then ins.Parameters.AddWithValue("@Art", Basis.Datentypen.UtilString.NZ(strArt, ""))
            If Not isRüstzeit Then ins.Parameters.AddWithValue("@ProjektNr", Basis.Datentypen.UtilString.NZ(strProjektNr, ""))
            ins.Parameters.AddWithValue("@Buchungsdatum", Basis.Datentypen.UtilDate.NZ(Datum))
            If Not isRüstzeit Then ins.Parameters.AddWithValue("@Von", Basis.Datentypen.UtilDate.NZ(strVon))
            If Not isRüstzeit Then ins.Parameters.AddWithValue("@Bis", Basis.Datentypen.UtilDate.NZ(strBis))
            If Not isRüstzeit Then ins.Parameters.AddWithValue("@Pause", Basis.Datentypen.UtilDouble.NZ(strPause))
            ins.Parameters.AddWithValue("@Menge", Basis.Datentypen.UtilDouble.NZ(strStunden))
            If Not isRüstzeit Then ins.Parameters.AddWithValue("@Multi", Basis.Datentypen.UtilDouble.NZ(strMulti))
            ins.Parameters.AddWithValue("@LohnkostenEinzel", Basis.Datentypen.UtilDouble.NZ(strLohn))
            If Not isRüstzeit Then ins.Parameters.AddWithValue("@Krank", Basis.Datentypen.UtilBool.NZ(blnKrank))
            If Not isRüstzeit Then ins.Parameters.AddWithValue("@Urlaub", Basis.Datentypen.UtilBool.NZ(blnUrlaub))
            ins.Parameters.AddWithValue("@Kst", Basis.Datentypen.UtilString.NZ(strKST, ""))
            ins.Parameters.AddWithValue("@LA", Basis.Datentypen.UtilString.NZ(strLohnart, ""))
            ins.Parameters.AddWithValue("@Bemerkung", Basis.Datentypen.UtilString.NZ(strBemerkung, ""))
            ins.Parameters.AddWithValue("@Erfasser", Basis.Datentypen.UtilString.NZ(strErfasser, ""))
            ins.Parameters.AddWithValue("@ZA", Basis.Datentypen.UtilBool.NZ(blnZA))
            If Not isRüstzeit Then ins.Parameters.AddWithValue("@Überstunden", Basis.Datentypen.UtilBool.NZ(blnÜberstunden))
            If Not isRüstzeit Then ins.Parameters.AddWithValue("@ÜStdBezahlt", Basis.Datentypen.UtilBool.NZ(blnÜStdBezahlt))
            If Not isRüstzeit Then ins.Parameters.AddWithValue("@ÜKat", Basis.Datentypen.UtilString.NZ(ÜKat, ""))
            If Not isRüstzeit Then ins.Parameters.AddWithValue("@Tag", Basis.Datentypen.UtilString.NZ(Tag, ""))

            ins.ExecuteNonQuery()

            ' Without a cost centre there is nothing to post the cost to, so no booking is made.
            If isKostenUeberwachung AndAlso strKST <> "" Then

                ' Reads back the ID of the just-inserted row so the cost booking can point at it
                ' through ZF_SatzID.
                NeueID = ZeitErfAllgemein.GetLastID("ZF_Personal_Zeiten")

                Dim isoü As New ZeitErfKostenüberwachung
                isoü.ZF_SatzID = NeueID
                isoü.ProjektArt = strArt
                isoü.ProjektNr = strProjektNr
                isoü.Kostenstelle = strKST
                isoü.NettoPreis = strLohn
                ' Only the net hourly cost and the hour count are passed; the gross price is
                ' always 0.
                isoü.BruttoPreis = 0
                isoü.Menge = strStunden
                isoü.Bemerkung = strBemerkung
                isoü.PersonalID = AdrNr
                isoü.BuchungsDatum = Datum
                isoü.BuchungLinkTabelle = "ZF_OÜ_Link"
                isoü.Buchen()
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Filled by KstUndLABereitstellen and read by the Select Case in InsertInto. Because they are
    ''' instance fields, values from an earlier call remain when a later query finds no row.
    ''' </summary>
    Private strKst_Normal, strKst_Url, strKst_Kra, strKst_Ü1, strKst_Ü2, strKst_Ü3, strKst_Ü4 As String
    Private intLA, intLA_Normal As Integer
    ''' <summary>
    ''' -1 marks a category that was not found, so a normal wage type never maps to its empty cost
    ''' centre.
    ''' </summary>
    Private intLA_Url As Integer = -1
    Private intLA_Kra As Integer = -1
    Private intLA_Ü1 As Integer = -1
    Private intLA_Ü2 As Integer = -1
    Private intLA_Ü3 As Integer = -1
    Private intLA_Ü4 As Integer = -1

    ''' <summary>
    ''' Runs one query per cost-type designation: sickness, holiday and overtime Ü1 to Ü4. All
    ''' queries reuse the same command object and take only the first returned row. A row whose cost
    ''' centre or wage-type number is DBNull makes CStr or CInt throw, which InsertInto turns into
    ''' False.
    ''' </summary>
    Private Sub KstUndLABereitstellen()

        Dim FindLA As New SqlClient.SqlCommand
        FindLA.Connection = ZeitErfConnect.SqlConnector.GetSqlCon


        ' Goes from wage type to cost centre to cost type and filters on the cost type's
        ' designation. The WHERE clause on Kostenarten drops the rows that the LEFT JOINs left
        ' unmatched.
        Dim strSQLLA As String = _
            "SELECT [ZF_Lohnarten].[Lohnartnummer] AS [LA_Krank], [Kostenstellen].[KostenStelle] AS [KST_Krank] FROM ([ZF_Lohnarten] LEFT JOIN [Kostenstellen] ON [ZF_Lohnarten].[FID_Kostenstelle] = [Kostenstellen].[KostenStelle]) LEFT JOIN [Kostenarten] ON [Kostenstellen].[Kostenart] = [Kostenarten].[KostArtID] WHERE [Kostenarten].[Bezeichnung] = 'Krankheit'"

        FindLA.CommandText = strSQLLA

        Dim dtbLA As New DataTable
        dtbLA = ZeitErfConnect.SqlConnector.GetData(FindLA)

        ' Without an ORDER BY, the row used is whichever comes first when several wage types share
        ' a designation.
        If dtbLA.Rows.Count > 0 Then
            strKst_Kra = CStr(dtbLA.Rows(0)("KST_Krank"))
            intLA_Kra = CInt(dtbLA.Rows(0)("LA_Krank"))
        End If

        strSQLLA = _
            "SELECT [ZF_Lohnarten].[Lohnartnummer] AS [LA_Urlaub], [Kostenstellen].[KostenStelle] AS [KST_Urlaub] FROM ([ZF_Lohnarten] LEFT JOIN [Kostenstellen] ON [ZF_Lohnarten].[FID_Kostenstelle] = [Kostenstellen].[KostenStelle]) LEFT JOIN [Kostenarten] ON [Kostenstellen].[Kostenart] = [Kostenarten].[KostArtID] WHERE [Kostenarten].[Bezeichnung] = 'Urlaub'"
        FindLA.CommandText = strSQLLA

        dtbLA = New DataTable
        dtbLA = ZeitErfConnect.SqlConnector.GetData(FindLA)

        If dtbLA.Rows.Count > 0 Then
            strKst_Url = CStr(dtbLA.Rows(0)("KST_Urlaub"))
            intLA_Url = CInt(dtbLA.Rows(0)("LA_Urlaub"))
        End If


        ' The overtime queries work like the two above, with only the designation and the column
        ' aliases changed.
        strSQLLA = "SELECT [ZF_Lohnarten].[Lohnartnummer] AS [LA_Ü1], [Kostenstellen].[KostenStelle] AS [KST_Ü1], [ZF_Lohnarten].[Zuschlag] FROM ([ZF_Lohnarten] LEFT JOIN [Kostenstellen] ON [ZF_Lohnarten].[FID_Kostenstelle] = [Kostenstellen].[KostenStelle]) LEFT JOIN [Kostenarten] ON [Kostenstellen].[Kostenart] = [Kostenarten].[KostArtID] WHERE [Kostenarten].[Bezeichnung] = 'Überstunden (Ü1)'"
        FindLA.CommandText = strSQLLA

        dtbLA = New DataTable
        dtbLA = ZeitErfConnect.SqlConnector.GetData(FindLA)

        If dtbLA.Rows.Count > 0 Then
            strKst_Ü1 = CStr(dtbLA.Rows(0)("KST_Ü1"))
            intLA_Ü1 = CInt(dtbLA.Rows(0)("LA_Ü1"))
        End If

        strSQLLA = "SELECT [ZF_Lohnarten].[Lohnartnummer] AS [LA_Ü2], [Kostenstellen].[KostenStelle] AS [KST_Ü2], [ZF_Lohnarten].[Zuschlag] FROM ([ZF_Lohnarten] LEFT JOIN [Kostenstellen] ON [ZF_Lohnarten].[FID_Kostenstelle] = [Kostenstellen].[KostenStelle]) LEFT JOIN [Kostenarten] ON [Kostenstellen].[Kostenart] = [Kostenarten].[KostArtID] WHERE [Kostenarten].[Bezeichnung] = 'Überstunden (Ü2)'"
        FindLA.CommandText = strSQLLA

        dtbLA = New DataTable
        dtbLA = ZeitErfConnect.SqlConnector.GetData(FindLA)

        If dtbLA.Rows.Count > 0 Then
            strKst_Ü2 = CStr(dtbLA.Rows(0)("KST_Ü2"))
            intLA_Ü2 = CInt(dtbLA.Rows(0)("LA_Ü2"))
        End If

        strSQLLA = "SELECT [ZF_Lohnarten].[Lohnartnummer] AS [LA_Ü3], [Kostenstellen].[KostenStelle] AS [KST_Ü3], [ZF_Lohnarten].[Zuschlag] FROM ([ZF_Lohnarten] LEFT JOIN [Kostenstellen] ON [ZF_Lohnarten].[FID_Kostenstelle] = [Kostenstellen].[KostenStelle]) LEFT JOIN [Kostenarten] ON [Kostenstellen].[Kostenart] = [Kostenarten].[KostArtID] WHERE [Kostenarten].[Bezeichnung] = 'Überstunden (Ü3)'"
        FindLA.CommandText = strSQLLA
        dtbLA = New DataTable
        dtbLA = ZeitErfConnect.SqlConnector.GetData(FindLA)

        If dtbLA.Rows.Count > 0 Then
            strKst_Ü3 = CStr(dtbLA.Rows(0)("KST_Ü3"))
            intLA_Ü3 = CInt(dtbLA.Rows(0)("LA_Ü3"))
        End If

        strSQLLA = "SELECT [ZF_Lohnarten].[Lohnartnummer] AS [LA_Ü4], [Kostenstellen].[KostenStelle] AS [KST_Ü4], [ZF_Lohnarten].[Zuschlag] FROM ([ZF_Lohnarten] LEFT JOIN [Kostenstellen] ON [ZF_Lohnarten].[FID_Kostenstelle] = [Kostenstellen].[KostenStelle]) LEFT JOIN [Kostenarten] ON [Kostenstellen].[Kostenart] = [Kostenarten].[KostArtID] WHERE [Kostenarten].[Bezeichnung] = 'Überstunden (Ü4)'"
        FindLA.CommandText = strSQLLA
        dtbLA = New DataTable
        dtbLA = ZeitErfConnect.SqlConnector.GetData(FindLA)

        If dtbLA.Rows.Count > 0 Then
            strKst_Ü4 = CStr(dtbLA.Rows(0)("KST_Ü4"))
            intLA_Ü4 = CInt(dtbLA.Rows(0)("LA_Ü4"))
        End If
    End Sub

    ''' <summary>
    ''' Returns the hourly labour cost of the address with group AdrGr and number AdrNr. Both
    ''' arguments are integers, so the filter comes out as, for example, "Gruppe = 2 AND Nummer =
    ''' 1001". NZ turns a missing address or a null cost into 0.0.
    ''' </summary>
    Private Function fktLohnkostenErmitteln(ByVal AdrNr As Integer, ByVal AdrGr As Integer) As Double

        Dim blnLohnkosten As Double

        blnLohnkosten = Basis.Datentypen.UtilDouble.NZ(ZeitErfConnect.SqlConnector.DLookUp("LohnkostenProStunde", "Adressen", "Gruppe = " & AdrGr & " AND Nummer = " & AdrNr), 0.0)

        Return blnLohnkosten

    End Function

#End Region

End Class
