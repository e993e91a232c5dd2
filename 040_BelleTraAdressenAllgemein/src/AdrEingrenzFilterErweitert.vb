' Holds one saved extended address filter and turns it into SQL fragments: field criteria, up to
' two sort criteria, net-revenue and revenue-date settings, and interest criteria. LoadFilter
' reads the AdrSuchErweitertEingrenzungen row whose ID is m_ID and rebuilds the criterion objects
' from their stored strings. SaveFilter writes them back, inserting a new row or updating the
' existing one. The GetSQL functions return WHERE, select-list and ORDER BY pieces that refer to
' the alias MasterTable, so the caller's query must name its address source MasterTable. ID must
' be set before LoadFilter; after an insert, SetNewID sets it.
Imports Quatero.Basis.Datentypen

Public Class AdrEingrenzFilterErweitert
    Private m_ID As Integer
    Private m_GlobalFilter As Boolean
    Private m_Bezeichnung As String
    ''' <summary>
    ''' Kunde is both the default and the value LoadFilter uses when the Gruppe column is null.
    ''' </summary>
    Private m_Gruppe As AdrGruppe = AdrGruppe.Kunde
    ''' <summary>
    ''' -1 is both the default and the value LoadFilter uses when the UnterGruppe column is null.
    ''' </summary>
    Private m_FilterUnterGruppe As Integer = -1
    ''' <summary>
    ''' List order matters: GetSQLFelder chains the entries in this order, and storage has six
    ''' slots, FilterFeldStr1 to FilterFeldStr6, filled in this order.
    ''' </summary>
    Private m_FilterFelder As List(Of AdrEingrenzFilterFeldEingrenzung) = New List(Of AdrEingrenzFilterFeldEingrenzung)()

    Private m_SortierenFirstSortCrit As AdrEingrenzFilterSortierung
    ''' <summary>
    ''' GetSQLSortierung reads this only when the first criterion names a column, and LoadFilter
    ''' sets it only when the first one was stored.
    ''' </summary>
    Private m_SortierenSecondSortCrit As AdrEingrenzFilterSortierung

    Private m_UmsatzNettoVon As Double
    Private m_UmsatzNettoBis As Double
    ''' <summary>
    ''' Starts as today to today; LoadFilter replaces it and uses today for each null bound.
    ''' </summary>
    Private m_UmsatzDatum As Quatero.Basis.Datentypen.DateRange = New Quatero.Basis.Datentypen.DateRange(Date.Today(), Date.Today())
    Private m_UmsatzDatumText As String = ""
    Private m_Umsatz_MitKasse As Boolean
    Private m_Umsatz_MitRechnung As Boolean
    Private m_Umsatz_MitLieferschein As Boolean

    ''' <summary>
    ''' Storage has four slots, FilterInteresseStr1 to FilterInteresseStr4.
    ''' </summary>
    Private m_Interessen As List(Of AdrEingrenzFilterInteresse) = New List(Of AdrEingrenzFilterInteresse)()

    ''' <summary>
    ''' Returns " AND ( ... ) " for appending to a WHERE clause, or "" when there are no field
    ''' criteria. Each criterion adds its connector (AND, OR or nothing) followed by a bracketed
    ''' test on MasterTable.[column], where the column is a field name or UserDefN.
    ''' </summary>
    Public Function GetSQLFelder() As String
        If m_FilterFelder Is Nothing OrElse m_FilterFelder.Count <= 0 Then Return ""

        Dim FirstRun As Boolean = True
        Dim SqlKrit As String = " AND ("
        For Each ItemKrit As AdrEingrenzFilterFeldEingrenzung In m_FilterFelder
            ' After the first entry, a criterion whose connector is Nix ends the chain, and it and
            ' every later entry are dropped. The first entry's connector is never checked; when it
            ' is Nix, its connector text is empty.
            If Not FirstRun AndAlso ItemKrit.FilterVerknüpfung = AdrEingrenzFilterVerknüpfungOption.Nix Then Exit For
            SqlKrit &= " " & ItemKrit.GetFilterVerknüpfungSql & " "

            If ItemKrit.FilterVergleich = AdrEingrenzFilterVergleichOption.Leer Then
                ' Leer matches NULL or zero-length values, and NichtLeer matches the opposite.
                ' Neither uses a compared value.
                SqlKrit &= " (MasterTable.[" & ItemKrit.GetFeldNameInclUserDef & "] IS NULL OR Len(MasterTable.[" & ItemKrit.GetFeldNameInclUserDef & "])<=0) "
            ElseIf ItemKrit.FilterVergleich = AdrEingrenzFilterVergleichOption.NichtLeer Then
                SqlKrit &= " (MasterTable.[" & ItemKrit.GetFeldNameInclUserDef & "] IS NOT NULL AND Len(MasterTable.[" & ItemKrit.GetFeldNameInclUserDef & "])>0) "
            ElseIf ItemKrit.FilterVergleich = AdrEingrenzFilterVergleichOption.VonBis Then
                ' VonBis is an inclusive range compared as quoted strings, with single quotes
                ' doubled. The upper bound comes from GetFilterVergleichBis, which adds "Z" for
                ' text fields, so Von "M" to Bis "M" becomes >= 'M' AND <= 'MZ' and also matches
                ' "Meier".
                SqlKrit &= " (MasterTable.[" & ItemKrit.GetFeldNameInclUserDef & "]>='" & (ItemKrit.FilterVergleichVon & "").Replace("'", "''") & "' AND MasterTable.[" & ItemKrit.GetFeldNameInclUserDef & "]<='" & (ItemKrit.GetFilterVergleichBis() & "").Replace("'", "''") & "') "
            Else
                ' UserDef11 and UserDef12 are handled as dates. They are converted to text with
                ' style 104 (dd.mm.yyyy) and compared against the value wrapped in % wildcards, so
                ' "03.2024" finds any date in March 2024 under LIKE.
                If ItemKrit.FilterFeldUserDefNummer = 11 Or ItemKrit.FilterFeldUserDefNummer = 12 Then
                    '--- Datum
                    SqlKrit &= " (convert(varchar(25),MasterTable.[" & ItemKrit.GetFeldNameInclUserDef & "],104)" & ItemKrit.GetFiterVergleichZeichen() & "'%" & (ItemKrit.GetVergleichMit() & "").Replace("'", "''") & "%') "
                Else
                    ' The operator comes from GetFiterVergleichZeichen, which gives LIKE for Nix
                    ' and Gleich. GetVergleichMit wraps text values in % for Nix.
                    SqlKrit &= " (MasterTable.[" & ItemKrit.GetFeldNameInclUserDef & "]" & ItemKrit.GetFiterVergleichZeichen() & "'" & (ItemKrit.GetVergleichMit() & "").Replace("'", "''") & "') "
                End If
            End If
            FirstRun = False
        Next

        SqlKrit &= ") "
        ' This applies to the whole clause, so user wildcards written as * work under LIKE: "Mei*"
        ' becomes 'Mei%'.
        SqlKrit = SqlKrit.Replace("*", "%")
        Return SqlKrit
    End Function

    ''' <summary>
    ''' Returns extra select columns, each starting with a comma, to follow an existing column list.
    ''' Unlike GetSQLFelder, it adds one column for every field criterion and does not stop at a Nix
    ''' connector. Date UserDefs are converted with the same style 104 text form.
    ''' </summary>
    Public Function GetSQLFelderSelect() As String
        Dim SqlSelect As String = ""
        For Each ItemKrit As AdrEingrenzFilterFeldEingrenzung In m_FilterFelder
            If ItemKrit.FilterFeldUserDefNummer = 11 Or ItemKrit.FilterFeldUserDefNummer = 12 Then
                SqlSelect &= ", convert(varchar(25), MasterTable.[" & ItemKrit.GetFeldNameInclUserDef() & "],104)"
            Else
                SqlSelect &= ", MasterTable.[" & ItemKrit.GetFeldNameInclUserDef() & "]"
            End If
        Next

        ' The revenue sum is selected only when either bound is nonzero; 0 and 0 mean no revenue
        ' limit.
        If m_UmsatzNettoVon <> 0.0 OrElse m_UmsatzNettoBis <> 0.0 Then
            SqlSelect &= ", MasterTable.[SumUmsatzNetto]"
        End If
        ' AnzahlDebitoren is selected unless the range is exactly 12/31/1899 to 12/31/2999. The
        ' default range, today to today, does select it.
        If m_UmsatzDatum.Von <> #12/31/1899# OrElse m_UmsatzDatum.Bis <> #12/31/2999# Then
            SqlSelect &= ", MasterTable.[AnzahlDebitoren]"
        End If
        Return SqlSelect
    End Function

    ''' <summary>
    ''' Returns an AND EXISTS clause tied to MasterTable through Gruppe and Nummer, or "" when there
    ''' are no interests. For each interest, it adds an inner EXISTS that checks the same AdrNr and
    ''' AdrGruppe for that InteressenID, joined by the entry's connector.
    ''' </summary>
    Public Function GetSQLInteressen() As String
        If m_Interessen Is Nothing OrElse m_Interessen.Count <= 0 Then Return ""

        Dim SqlKrit As String = "AND EXISTS(SELECT DISTINCT AdrNr FROM [AdressenInteressen Neu] As MasterTabInteressen WHERE ("
        For Each ItemKrit As AdrEingrenzFilterInteresse In m_Interessen
            ' An InteressenID of "-" ends the loop, so it and every later entry are ignored.
            If ItemKrit.InteressenID = "-" Then Exit For
            ' The >= and <= with one value make an equality test on InteressenID. The value is
            ' quoted with single quotes doubled.
            SqlKrit &= " " & ItemKrit.GetFilterVerknüpfungSql & " EXISTS(SELECT InteressenID FROM [AdressenInteressen Neu]  WHERE (InteressenID >= '" & (ItemKrit.InteressenID & "").Replace("'", "''") & "' AND InteressenID <='" & (ItemKrit.InteressenID & "").Replace("'", "''") & "')  AND AdrNr=MasterTabInteressen.AdrNr AND AdrGruppe=MasterTabInteressen.AdrGruppe) "
        Next
        SqlKrit &= ") AND  MasterTabInteressen.AdrGruppe=MasterTable.Gruppe AND MasterTabInteressen.AdrNr=MasterTable.Nummer) "

        Return SqlKrit
    End Function

    ''' <summary>
    ''' Builds ORDER BY from up to two criteria, or "" when the first is Nothing or names no column;
    ''' the second is then ignored as well. A UserDef number other than -1 sorts by column UserDefN
    ''' instead of SortiertNach. Column names carry no MasterTable prefix.
    ''' </summary>
    Public Function GetSQLSortierung() As String
        If m_SortierenFirstSortCrit Is Nothing Then Return ""

        Dim Sortierung As String = ""

        If Not UtilString.IsStringLeer(m_SortierenFirstSortCrit.SortiertNach) Then
            Sortierung = " ORDER BY "
            If m_SortierenFirstSortCrit.SortiertNachUserDefNummer = -1 Then
                '--- Keine UserDefs
                Sortierung &= "[" & m_SortierenFirstSortCrit.SortiertNach & "] " & m_SortierenFirstSortCrit.GetSortierrichtungSql
            Else
                '--- UserDefs
                Sortierung &= "[UserDef" & m_SortierenFirstSortCrit.SortiertNachUserDefNummer & "] " & m_SortierenFirstSortCrit.GetSortierrichtungSql
            End If
            If m_SortierenSecondSortCrit IsNot Nothing AndAlso Not UtilString.IsStringLeer(m_SortierenSecondSortCrit.SortiertNach) Then
                If m_SortierenSecondSortCrit.SortiertNachUserDefNummer = -1 Then
                    '--- Keine UserDefs
                    Sortierung &= ", [" & m_SortierenSecondSortCrit.SortiertNach & "] " & m_SortierenSecondSortCrit.GetSortierrichtungSql
                Else
                    '--- UserDefs
                    Sortierung &= ", [UserDef" & m_SortierenSecondSortCrit.SortiertNachUserDefNummer & "] " & m_SortierenSecondSortCrit.GetSortierrichtungSql
                End If
            End If
        End If

        Return Sortierung
    End Function


    ''' <summary>
    ''' If no row has this ID, every field keeps its current value. Loaded criteria are added to the
    ''' existing lists rather than replacing them.
    ''' </summary>
    Public Sub LoadFilter()
        Dim tblTemp As DataTable = AdrConnect.SqlConnector.GetData("SELECT * FROM AdrSuchErweitertEingrenzungen WHERE ID=" & m_ID, False)

        If tblTemp IsNot Nothing AndAlso tblTemp.Rows.Count > 0 Then
            Dim FilterStringFilterKrit() As String = {"", "", "", "", "", ""}
            Dim FilterSortierung1 As String = ""
            Dim FilterSortierung2 As String = ""
            Dim FilterInteressen() As String = {"", "", "", ""}

            m_GlobalFilter = UtilBool.NZ(tblTemp.Rows(0).Item("Global"))
            m_Bezeichnung = UtilString.NZ(tblTemp.Rows(0).Item("Bezeichnung"))
            m_Gruppe = UtilInt.NZ(tblTemp.Rows(0).Item("Gruppe"), AdrGruppe.Kunde)
            m_FilterUnterGruppe = UtilInt.NZ(tblTemp.Rows(0).Item("UnterGruppe"), -1)

            FilterStringFilterKrit(0) = UtilString.NZ(tblTemp.Rows(0).Item("FilterFeldStr1"))
            FilterStringFilterKrit(1) = UtilString.NZ(tblTemp.Rows(0).Item("FilterFeldStr2"))
            FilterStringFilterKrit(2) = UtilString.NZ(tblTemp.Rows(0).Item("FilterFeldStr3"))
            FilterStringFilterKrit(3) = UtilString.NZ(tblTemp.Rows(0).Item("FilterFeldStr4"))
            FilterStringFilterKrit(4) = UtilString.NZ(tblTemp.Rows(0).Item("FilterFeldStr5"))
            FilterStringFilterKrit(5) = UtilString.NZ(tblTemp.Rows(0).Item("FilterFeldStr6"))

            Dim osg As Quatero.Basis.Datentypen.ObjectStringGenerator
            Dim ItemFilterFeld As AdrEingrenzFilterFeldEingrenzung

            osg = New Quatero.Basis.Datentypen.ObjectStringGenerator(GetType(AdrEingrenzFilterFeldEingrenzung))

            Dim i As Integer
            ' Slots are read in order, and the first empty one ends the read, so non-empty slots
            ' after a gap are not loaded.
            For i = 0 To 5
                If Not UtilString.IsStringLeer(FilterStringFilterKrit(i)) Then
                    ' The object built from the stored text by the generator for this type becomes
                    ' one field criterion.
                    ItemFilterFeld = osg.GetObjectToString(FilterStringFilterKrit(i))
                    m_FilterFelder.Add(ItemFilterFeld)
                Else
                    Exit For
                End If
            Next

            FilterSortierung1 = UtilString.NZ(tblTemp.Rows(0).Item("SortierOptionStr1"))
            FilterSortierung2 = UtilString.NZ(tblTemp.Rows(0).Item("SortierOptionStr2"))

            Dim ItemSortierung As AdrEingrenzFilterSortierung
            osg = New Quatero.Basis.Datentypen.ObjectStringGenerator(GetType(AdrEingrenzFilterSortierung))
            ' The second sort criterion is read only when the first one is stored.
            If Not UtilString.IsStringLeer(FilterSortierung1) Then
                ItemSortierung = osg.GetObjectToString(FilterSortierung1)
                m_SortierenFirstSortCrit = ItemSortierung
                If Not UtilString.IsStringLeer(FilterSortierung2) Then
                    ItemSortierung = osg.GetObjectToString(FilterSortierung2)
                    m_SortierenSecondSortCrit = ItemSortierung
                End If
            End If

            m_UmsatzNettoVon = UtilDouble.NZ(tblTemp.Rows(0).Item("UmsatzNettoVon"))
            m_UmsatzNettoBis = UtilDouble.NZ(tblTemp.Rows(0).Item("UmsatzNettoBis"))
            m_Umsatz_MitKasse = UtilBool.NZ(tblTemp.Rows(0).Item("UmsatzMitKasse"))
            m_Umsatz_MitRechnung = UtilBool.NZ(tblTemp.Rows(0).Item("UmsatzMitRechnung"))
            m_Umsatz_MitLieferschein = UtilBool.NZ(tblTemp.Rows(0).Item("UmsatzMitLieferschein"))
            m_UmsatzDatumText = UtilString.NZ(tblTemp.Rows(0).Item("UmsatzDatumText"))
            ' A null bound becomes today.
            m_UmsatzDatum = New Quatero.Basis.Datentypen.DateRange(UtilDate.NZ(tblTemp.Rows(0).Item("UmsatzDatumVon"), Date.Today()), UtilDate.NZ(tblTemp.Rows(0).Item("UmsatzDatumBis"), Date.Today()))


            FilterInteressen(0) = UtilString.NZ(tblTemp.Rows(0).Item("FilterInteresseStr1"))
            FilterInteressen(1) = UtilString.NZ(tblTemp.Rows(0).Item("FilterInteresseStr2"))
            FilterInteressen(2) = UtilString.NZ(tblTemp.Rows(0).Item("FilterInteresseStr3"))
            FilterInteressen(3) = UtilString.NZ(tblTemp.Rows(0).Item("FilterInteresseStr4"))

            osg = New Quatero.Basis.Datentypen.ObjectStringGenerator(GetType(AdrEingrenzFilterInteresse))
            ' This works like the field slots: reading stops at the first empty slot.
            For i = 0 To 3
                If Not UtilString.IsStringLeer(FilterInteressen(i)) Then
                    Dim ItemInteresse As AdrEingrenzFilterInteresse = osg.GetObjectToString(FilterInteressen(i))
                    m_Interessen.Add(ItemInteresse)
                Else
                    Exit For
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Each criterion is written to a fixed slot in list order, and unused slots are stored as "",
    ''' which LoadFilter takes as the end of the list. More than six field criteria or four
    ''' interests would index past the arrays and throw.
    ''' </summary>
    Public Sub SaveFilter()

        Dim FilterStringFilterKrit() As String = {"", "", "", "", "", ""}
        Dim FilterSortierung1 As String = ""
        Dim FilterSortierung2 As String = ""
        Dim FilterInteressen() As String = {"", "", "", ""}

        Dim i As Integer = 0
        Dim osg As New Quatero.Basis.Datentypen.ObjectStringGenerator(GetType(AdrEingrenzFilterFeldEingrenzung))
        For Each ItemKrit As AdrEingrenzFilterFeldEingrenzung In m_FilterFelder
            FilterStringFilterKrit(i) = osg.GetStringToObject(ItemKrit)
            i += 1
        Next

        Dim osgSortierung As New Quatero.Basis.Datentypen.ObjectStringGenerator(GetType(AdrEingrenzFilterSortierung))
        If m_SortierenFirstSortCrit IsNot Nothing Then FilterSortierung1 = osgSortierung.GetStringToObject(m_SortierenFirstSortCrit)
        If m_SortierenSecondSortCrit IsNot Nothing Then FilterSortierung2 = osgSortierung.GetStringToObject(m_SortierenSecondSortCrit)


        ' The slot index restarts at 0 for the interests.
        i = 0
        Dim osgInteresse As New Quatero.Basis.Datentypen.ObjectStringGenerator(GetType(AdrEingrenzFilterInteresse))
        For Each ItemInteresse As AdrEingrenzFilterInteresse In m_Interessen
            FilterInteressen(i) = osg.GetStringToObject(ItemInteresse)
            i += 1
        Next

        ' An ID of 0 or less means the filter has no row yet, so it is inserted and the new ID is
        ' read back. Otherwise the row with this ID is updated with the same columns.
        If m_ID <= 0 Then
            Dim sqlSI As Quatero.Basis.Datenbank.SqlShortInsert = New Quatero.Basis.Datenbank.SqlShortInsert("AdrSuchErweitertEingrenzungen")
            sqlSI.AddFeldWithValue("Global", m_GlobalFilter)
            ' The computer id is stored on every save; SetNewID uses it to find the inserted row.
            sqlSI.AddFeldWithValue("RechnerId", AdrConnect.SqlConnector.GetSqlComputerId())
            sqlSI.AddFeldWithValue("Bezeichnung", m_Bezeichnung)
            sqlSI.AddFeldWithValue("Gruppe", m_Gruppe)
            sqlSI.AddFeldWithValue("UnterGruppe", m_FilterUnterGruppe)
            sqlSI.AddFeldWithValue("UmsatzNettoVon", m_UmsatzNettoVon)
            sqlSI.AddFeldWithValue("UmsatzNettoBis", m_UmsatzNettoBis)
            sqlSI.AddFeldWithValue("UmsatzDatumText", m_UmsatzDatumText)
            sqlSI.AddFeldWithValue("UmsatzDatumVon", m_UmsatzDatum.Von)
            sqlSI.AddFeldWithValue("UmsatzDatumBis", m_UmsatzDatum.Bis)
            sqlSI.AddFeldWithValue("UmsatzMitKasse", m_Umsatz_MitKasse)
            sqlSI.AddFeldWithValue("UmsatzMitRechnung", m_Umsatz_MitRechnung)
            sqlSI.AddFeldWithValue("UmsatzMitLieferschein", m_Umsatz_MitLieferschein)

            sqlSI.AddFeldWithValue("FilterFeldStr1", FilterStringFilterKrit(0))
            sqlSI.AddFeldWithValue("FilterFeldStr2", FilterStringFilterKrit(1))
            sqlSI.AddFeldWithValue("FilterFeldStr3", FilterStringFilterKrit(2))
            sqlSI.AddFeldWithValue("FilterFeldStr4", FilterStringFilterKrit(3))
            sqlSI.AddFeldWithValue("FilterFeldStr5", FilterStringFilterKrit(4))
            sqlSI.AddFeldWithValue("FilterFeldStr6", FilterStringFilterKrit(5))
            sqlSI.AddFeldWithValue("SortierOptionStr1", FilterSortierung1)
            sqlSI.AddFeldWithValue("SortierOptionStr2", FilterSortierung2)
            sqlSI.AddFeldWithValue("FilterInteresseStr1", FilterInteressen(0))
            sqlSI.AddFeldWithValue("FilterInteresseStr2", FilterInteressen(1))
            sqlSI.AddFeldWithValue("FilterInteresseStr3", FilterInteressen(2))
            sqlSI.AddFeldWithValue("FilterInteresseStr4", FilterInteressen(3))

            sqlSI.Execute()

            ' The ID must be read back here, because a second SaveFilter with ID still at 0 would
            ' insert another row.
            SetNewID()
        Else
            Dim sqlSU As Quatero.Basis.Datenbank.SqlShortUpdate = New Quatero.Basis.Datenbank.SqlShortUpdate("AdrSuchErweitertEingrenzungen", "ID=" & m_ID)
            sqlSU.AddFeldWithValue("Global", m_GlobalFilter)
            sqlSU.AddFeldWithValue("RechnerId", AdrConnect.SqlConnector.GetSqlComputerId())
            sqlSU.AddFeldWithValue("Bezeichnung", m_Bezeichnung)
            sqlSU.AddFeldWithValue("Gruppe", m_Gruppe)
            sqlSU.AddFeldWithValue("UnterGruppe", m_FilterUnterGruppe)
            sqlSU.AddFeldWithValue("UmsatzNettoVon", m_UmsatzNettoVon)
            sqlSU.AddFeldWithValue("UmsatzNettoBis", m_UmsatzNettoBis)
            sqlSU.AddFeldWithValue("UmsatzDatumText", m_UmsatzDatumText)
            sqlSU.AddFeldWithValue("UmsatzDatumVon", m_UmsatzDatum.Von)
            sqlSU.AddFeldWithValue("UmsatzDatumBis", m_UmsatzDatum.Bis)
            sqlSU.AddFeldWithValue("UmsatzMitKasse", m_Umsatz_MitKasse)
            sqlSU.AddFeldWithValue("UmsatzMitRechnung", m_Umsatz_MitRechnung)
            sqlSU.AddFeldWithValue("UmsatzMitLieferschein", m_Umsatz_MitLieferschein)

            sqlSU.AddFeldWithValue("FilterFeldStr1", FilterStringFilterKrit(0))
            sqlSU.AddFeldWithValue("FilterFeldStr2", FilterStringFilterKrit(1))
            sqlSU.AddFeldWithValue("FilterFeldStr3", FilterStringFilterKrit(2))
            sqlSU.AddFeldWithValue("FilterFeldStr4", FilterStringFilterKrit(3))
            sqlSU.AddFeldWithValue("FilterFeldStr5", FilterStringFilterKrit(4))
            sqlSU.AddFeldWithValue("FilterFeldStr6", FilterStringFilterKrit(5))
            sqlSU.AddFeldWithValue("SortierOptionStr1", FilterSortierung1)
            sqlSU.AddFeldWithValue("SortierOptionStr2", FilterSortierung2)
            sqlSU.AddFeldWithValue("FilterInteresseStr1", FilterInteressen(0))
            sqlSU.AddFeldWithValue("FilterInteresseStr2", FilterInteressen(1))
            sqlSU.AddFeldWithValue("FilterInteresseStr3", FilterInteressen(2))
            sqlSU.AddFeldWithValue("FilterInteresseStr4", FilterInteressen(3))

            sqlSU.Execute()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the row only when the ID is positive. m_ID and all in-memory settings stay
    ''' unchanged.
    ''' </summary>
    Public Sub Löschen()
        If m_ID > 0 Then
            AdrConnect.SqlConnector.RunSql("DELETE FROM AdrSuchErweitertEingrenzungen WHERE ID=" & m_ID, True, True, 30)
        End If
    End Sub

    ''' <summary>
    ''' Sets m_ID to the highest ID among rows whose RechnerId is this computer's id. Right after
    ''' SaveFilter's insert, that is the row it just wrote.
    ''' </summary>
    Private Sub SetNewID()
        m_ID = AdrConnect.SqlConnector.DMax("ID", "AdrSuchErweitertEingrenzungen", "RechnerId='" & AdrConnect.SqlConnector.GetSqlComputerId() & "'")
    End Sub

    Public Property ID As Integer
        Get
            Return m_ID
        End Get
        Set(value As Integer)
            m_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Converts between the Boolean field and String through VB's implicit conversion. The getter
    ''' returns "True" or "False", and the setter needs text that converts to Boolean.
    ''' </summary>
    Public Property GlobalFilter As String
        Get
            Return m_GlobalFilter
        End Get
        Set(value As String)
            m_GlobalFilter = value
        End Set
    End Property

    Public Property Bezeichnung As String
        Get
            Return m_Bezeichnung
        End Get
        Set(value As String)
            m_Bezeichnung = value
        End Set
    End Property

    Public Property Gruppe As AdrGruppe
        Get
            Return m_Gruppe
        End Get
        Set(value As AdrGruppe)
            m_Gruppe = value
        End Set
    End Property

    Public Property FilterUnterGruppe As Integer
        Get
            Return m_FilterUnterGruppe
        End Get
        Set(value As Integer)
            m_FilterUnterGruppe = value
        End Set
    End Property

    ''' <summary>
    ''' GetSQLFelder treats a Nothing list as no criteria.
    ''' </summary>
    Public Property FilterFelder As List(Of AdrEingrenzFilterFeldEingrenzung)
        Get
            Return m_FilterFelder
        End Get
        Set(value As List(Of AdrEingrenzFilterFeldEingrenzung))
            m_FilterFelder = value
        End Set
    End Property

    Public Property SortierenFirstSortCrit As AdrEingrenzFilterSortierung
        Get
            Return m_SortierenFirstSortCrit
        End Get
        Set(value As AdrEingrenzFilterSortierung)
            m_SortierenFirstSortCrit = value
        End Set
    End Property

    Public Property SortierenSecondSortCrit As AdrEingrenzFilterSortierung
        Get
            Return m_SortierenSecondSortCrit
        End Get
        Set(value As AdrEingrenzFilterSortierung)
            m_SortierenSecondSortCrit = value
        End Set
    End Property

    Public Property UmsatzMitKasse As Boolean
        Get
            Return m_Umsatz_MitKasse
        End Get
        Set(value As Boolean)
            m_Umsatz_MitKasse = value
        End Set
    End Property

    Public Property UmsatzMitRechnung As Boolean
        Get
            Return m_Umsatz_MitRechnung
        End Get
        Set(value As Boolean)
            m_Umsatz_MitRechnung = value
        End Set
    End Property

    Public Property UmsatzMitLieferschein As Boolean
        Get
            Return m_Umsatz_MitLieferschein
        End Get
        Set(value As Boolean)
            m_Umsatz_MitLieferschein = value
        End Set
    End Property

    Public Property UmsatzNettoVon As Double
        Get
            Return m_UmsatzNettoVon
        End Get
        Set(value As Double)
            m_UmsatzNettoVon = value
        End Set
    End Property

    Public Property UmsatzNettoBis As Double
        Get
            Return m_UmsatzNettoBis
        End Get
        Set(value As Double)
            m_UmsatzNettoBis = value
        End Set
    End Property

    ''' <summary>
    ''' Besides being saved, this range decides whether GetSQLFelderSelect adds AnzahlDebitoren.
    ''' </summary>
    Public Property UmsatzDatum As Quatero.Basis.Datentypen.DateRange
        Get
            Return m_UmsatzDatum
        End Get
        Set(value As Quatero.Basis.Datentypen.DateRange)
            m_UmsatzDatum = value
        End Set
    End Property

    Public Property UmsatzDatumText As String
        Get
            Return m_UmsatzDatumText
        End Get
        Set(value As String)
            m_UmsatzDatumText = value
        End Set
    End Property

    ''' <summary>
    ''' GetSQLInteressen treats a Nothing list as no interests.
    ''' </summary>
    Public Property Interessen As List(Of AdrEingrenzFilterInteresse)
        Get
            Return m_Interessen
        End Get
        Set(value As List(Of AdrEingrenzFilterInteresse))
            m_Interessen = value
        End Set
    End Property


End Class
