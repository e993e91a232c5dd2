' Holds one saved advanced address-search restriction and turns it into SQL fragments for a query
' whose address table is aliased MasterTable. LoadFilter reads one row of
' AdrSuchErweitertEingrenzungen by ID and decodes its text columns into objects through
' ObjectStringGenerator: field criteria into a list, two sort options, and interests into a list.
' SaveFilter encodes the same objects back and either inserts or updates that row. The GetSQL
' functions build the WHERE additions, the extra select columns and the ORDER BY clause from this
' shared state. AdrEingrenzFilterFeldEingrenzung describes one field criterion and supplies the
' link word, operator and comparison value that GetSQLFelder stitches together.
Imports Quatero.Controls
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports System.Data.SqlClient
Imports Quatero.Adressen
Imports Quatero.Basis.Datenbank

''' <summary>
''' An ID of 0 or less marks a filter that has no stored row yet. SaveFilter uses this to choose
''' between insert and update, and Löschen does nothing in that case.
''' </summary>
Public Class AdrEingrenzFilterErweitert

    Private m_ID As Integer
    Private m_GlobalFilter As Boolean
    Private m_Bezeichnung As String
    ''' <summary>
    ''' Defaults used before anything is loaded. LoadFilter falls back to the same Kunde and -1
    ''' values when the columns are NULL.
    ''' </summary>
    Private m_Gruppe As AdrGruppe = AdrGruppe.Kunde
    Private m_FilterUnterGruppe As Integer = -1

    ''' <summary>
    ''' Field criteria in order. GetSQLFelder stops at the first later entry whose link is Nix, and
    ''' the stored row has room for at most six.
    ''' </summary>
    Private m_FilterFelder As New List(Of AdrEingrenzFilterFeldEingrenzung)

    Private m_SortierenFirstSortCrit As AdrEingrenzFilterSortierung
    Private m_SortierenSecondSortCrit As AdrEingrenzFilterSortierung

    ''' <summary>
    ''' When both bounds are zero, GetSQLFelderSelect treats turnover as unbounded and does not add
    ''' SumUmsatzNetto.
    ''' </summary>
    Private m_UmsatzNettoVon As Double
    Private m_UmsatzNettoBis As Double

    ''' <summary>
    ''' Starts as today to today. This differs from the 1/1/1900 to 12/31/2999 span tested in
    ''' GetSQLFelderSelect, so a fresh object adds the AnzahlDebitoren column.
    ''' </summary>
    Private m_UmsatzDatum As DateRange = New DateRange(Date.Today, Date.Today)
    Private m_UmsatzDatumText As String = ""
    Private m_UmsatzInclFremd As Boolean = False

    ''' <summary>
    ''' Interest criteria. An entry whose InteressenID is "-" ends the list for GetSQLInteressen,
    ''' and the stored row has room for at most four.
    ''' </summary>
    Private m_Interessen As New List(Of AdrEingrenzFilterInteresse)

    ''' <summary>
    ''' Returns "" when there are no criteria; otherwise returns " AND ( ... ) ", joining the
    ''' criteria by their own link words. Example: one Enthält criterion on Ort with value Bau and
    ''' link Nix gives AND ( (MasterTable.[Ort] LIKE '%Bau%') ).
    ''' </summary>
    Public Function GetSQLFelder() As String

        If Me.m_FilterFelder Is Nothing OrElse Me.m_FilterFelder.Count <= 0 Then
            Return ""
        End If
        Dim bIsFirstCrit As Boolean = True
        Dim Filter As String = " AND ("
        For Each Crit As AdrEingrenzFilterFeldEingrenzung In Me.m_FilterFelder

            ' The first criterion is always taken, whatever its link. Any later criterion with
            ' link Nix ends the loop, so the criteria after it are ignored.
            If Not bIsFirstCrit AndAlso Crit.FilterVerknüpfung = AdrEingrenzFilterVerknüpfungOption.Nix Then
                Exit For
            End If
            Filter = Filter & " " & Crit.GetFilterVerknüpfungSql & " "

            ' The empty and not-empty tests treat NULL and zero-length values alike, and they use
            ' no comparison value.
            If Crit.FilterVergleich = AdrEingrenzFilterVergleichOption.Leer Then
                Filter = Filter & " (MasterTable.[" & Crit.GetFeldNameInclUserDef & "] IS NULL OR Len(MasterTable.[" & Crit.GetFeldNameInclUserDef & "])<=0) "
            ElseIf Crit.FilterVergleich = AdrEingrenzFilterVergleichOption.NichtLeer Then
                Filter = Filter & " (MasterTable.[" & Crit.GetFeldNameInclUserDef & "] IS NOT NULL AND Len(MasterTable.[" & Crit.GetFeldNameInclUserDef & "])>0) "
            ElseIf Crit.FilterVergleich = AdrEingrenzFilterVergleichOption.VonBis Then
                Filter = Filter & " (MasterTable.[" & Crit.GetFeldNameInclUserDef & "]>='" & Replace(Crit.FilterVergleichVon, "'", "''") & "' AND MasterTable.[" & Crit.GetFeldNameInclUserDef & "]<='" & Replace(Crit.GetFilterVergleichBis, "'", "''") & "') "
            Else
                ' All other options take the operator from GetFiterVergleichZeichen and the value
                ' from GetVergleichMit, which may already carry % wildcards.
                Filter = Filter & " (MasterTable.[" & Crit.GetFeldNameInclUserDef & "]" & Crit.GetFiterVergleichZeichen & "'" & Replace(Crit.GetVergleichMit, "'", "''") & "') "
            End If
            bIsFirstCrit = False
        Next
        Filter = Filter & ") "
        ' Turns every * in the finished fragment into the LIKE wildcard %, so Mei* becomes Mei%.
        ' The replacement runs over the whole string, values included.
        Filter = Filter.Replace("*", "%")
        Return Filter
    End Function

    ''' <summary>
    ''' Lists the extra columns, each prefixed by a comma, for the caller to append to its own
    ''' column list. Unlike GetSQLFelder, it does not check the list for Nothing, and it also
    ''' includes criteria that come after a Nix link.
    ''' </summary>
    Public Function GetSQLFelderSelect() As String

        Dim SelectStr As String = ""

        For Each Crit As AdrEingrenzFilterFeldEingrenzung In Me.m_FilterFelder
            SelectStr = SelectStr & ", MasterTable.[" & Crit.GetFeldNameInclUserDef & "]"
        Next

        If Me.m_UmsatzNettoVon <> 0 OrElse Me.m_UmsatzNettoBis <> 0 Then
            SelectStr = SelectStr & ", MasterTable.[SumUmsatzNetto]"
        End If

        ' The date-dependent column is added unless the range is exactly 1/1/1900 to 12/31/2999.
        If Me.m_UmsatzDatum.Von <> #1/1/1900# OrElse Me.m_UmsatzDatum.Bis <> #12/31/2999# Then
            SelectStr = SelectStr & ", MasterTable.[AnzahlDebitoren]"
        End If

        Return SelectStr

    End Function

    ''' <summary>
    ''' Builds one outer EXISTS over AdressenInteressen that is tied to the current MasterTable row
    ''' by group and number. Inside it, each interest adds a nested EXISTS for that exact
    ''' InteressenID (&gt;= and &lt;= the same value), joined by the interest's link word.
    ''' </summary>
    Public Function GetSQLInteressen() As String
        If Me.m_Interessen Is Nothing OrElse Me.m_Interessen.Count <= 0 Then
            Return ""
        End If
        Dim InteressenStr As String = "AND EXISTS(SELECT DISTINCT AdrNr FROM AdressenInteressen As MasterTabInteressen WHERE ("
        For Each Interesse As AdrEingrenzFilterInteresse In Me.m_Interessen
            ' A "-" entry ends the interest list, and the entries after it are ignored.
            If Interesse.InteressenID = "-" Then
                Exit For
            End If
            InteressenStr = InteressenStr & " " & Interesse.GetFilterVerknüpfungSql & " EXISTS(SELECT InteressenID FROM AdressenInteressen  WHERE (InteressenID >= '" & Replace(Interesse.InteressenID, "'", "''") & "' AND InteressenID <='" & Replace(Interesse.InteressenID, "'", "''") & "')  AND AdrNr=MasterTabInteressen.AdrNr AND AdrGruppe=MasterTabInteressen.AdrGruppe) "
        Next
        ' Closes the inner condition and correlates the subquery with MasterTable.Gruppe and
        ' MasterTable.Nummer.
        InteressenStr = InteressenStr & ") AND  MasterTabInteressen.AdrGruppe=MasterTable.Gruppe AND MasterTabInteressen.AdrNr=MasterTable.Nummer) "
        Return InteressenStr

    End Function

    ''' <summary>
    ''' Returns "" when no first criterion is set or its SortiertNach is empty. The second criterion
    ''' is only appended after a valid first one.
    ''' </summary>
    Public Function GetSQLSortierung() As String

        If Me.m_SortierenFirstSortCrit Is Nothing Then

            Return ""

        End If

        Dim OrderBy As String = ""
        If Not UtilString.IsStringLeer(Me.m_SortierenFirstSortCrit.SortiertNach) Then
            OrderBy = " ORDER BY "
            ' A UserDef number of -1 sorts by the named column; any other number sorts by column
            ' UserDefN, so 3 gives [UserDef3].
            If Me.m_SortierenFirstSortCrit.SortiertNachUserDefNummer = -1 Then
                OrderBy = OrderBy & "[" & Me.m_SortierenFirstSortCrit.SortiertNach & "] " & Me.m_SortierenFirstSortCrit.GetSortierrichtungSql
            Else
                OrderBy = OrderBy & "[" & "UserDef" & CStr(Me.m_SortierenFirstSortCrit.SortiertNachUserDefNummer) & "] " & Me.m_SortierenFirstSortCrit.GetSortierrichtungSql
            End If
            If Me.m_SortierenSecondSortCrit IsNot Nothing Then
                If Not UtilString.IsStringLeer(Me.m_SortierenSecondSortCrit.SortiertNach) Then
                    If Me.m_SortierenSecondSortCrit.SortiertNachUserDefNummer = -1 Then
                        OrderBy = OrderBy & ", [" & Me.m_SortierenSecondSortCrit.SortiertNach & "] " & Me.m_SortierenSecondSortCrit.GetSortierrichtungSql
                    Else
                        OrderBy = OrderBy & ", [" & "UserDef" & CStr(Me.m_SortierenSecondSortCrit.SortiertNachUserDefNummer) & "] " & Me.m_SortierenSecondSortCrit.GetSortierrichtungSql
                    End If
                End If
            End If
        End If

        Return OrderBy

    End Function

    ''' <summary>
    ''' Reads the row for m_ID and fills the fields. When no row exists it returns silently and
    ''' leaves the current values. Decoded criteria are appended to the lists as they stand.
    ''' </summary>
    Public Sub LoadFilter()

        Dim tab As DataTable = AdrConnect.SqlConnector.GetData("SELECT * FROM AdrSuchErweitertEingrenzungen WHERE ID=" & m_ID)
        If tab Is Nothing OrElse tab.Rows.Count <= 0 Then Return

        Dim FilterFelder() As String = {"", "", "", "", "", ""}
        Dim SortierOpt1 As String = ""
        Dim SortierOpt2 As String = ""
        Dim FilterInteressen() As String = {"", "", "", ""}

        ' NULL columns fall back to the NZ defaults: Gruppe to Kunde, UnterGruppe to -1 and both
        ' turnover dates to today.
        Me.m_GlobalFilter = UtilBool.NZ(tab.Rows(0)("Global"))
        Me.m_Bezeichnung = UtilString.NZ(tab.Rows(0)("Bezeichnung"))
        Me.m_Gruppe = UtilInt.NZ(tab.Rows(0)("Gruppe"), AdrGruppe.Kunde)
        Me.m_FilterUnterGruppe = UtilInt.NZ(tab.Rows(0)("UnterGruppe"), -1)

        FilterFelder(0) = UtilString.NZ(tab.Rows(0)("FilterFeldStr1"))
        FilterFelder(1) = UtilString.NZ(tab.Rows(0)("FilterFeldStr2"))
        FilterFelder(2) = UtilString.NZ(tab.Rows(0)("FilterFeldStr3"))
        FilterFelder(3) = UtilString.NZ(tab.Rows(0)("FilterFeldStr4"))
        FilterFelder(4) = UtilString.NZ(tab.Rows(0)("FilterFeldStr5"))
        FilterFelder(5) = UtilString.NZ(tab.Rows(0)("FilterFeldStr6"))

        Dim GenFeldKrit As New ObjectStringGenerator(GetType(AdrEingrenzFilterFeldEingrenzung))
        Dim FeldEingrenz As AdrEingrenzFilterFeldEingrenzung
        ' Slots are read in order and the first empty one stops the loop, so a gap hides every
        ' later slot.
        For i As Integer = 0 To 5
            If Not UtilString.IsStringLeer(FilterFelder(i)) Then
                FeldEingrenz = CType(GenFeldKrit.GetObjectToString(FilterFelder(i)), AdrEingrenzFilterFeldEingrenzung)
                Me.m_FilterFelder.Add(FeldEingrenz)
            Else
                Exit For
            End If
        Next

        SortierOpt1 = UtilString.NZ(tab.Rows(0)("SortierOptionStr1"))
        SortierOpt2 = UtilString.NZ(tab.Rows(0)("SortierOptionStr2"))

        Dim GenSortKrit As New ObjectStringGenerator(GetType(AdrEingrenzFilterSortierung))
        Dim SortEingrenz As AdrEingrenzFilterSortierung
        ' The second sort option is read only when the first is present, matching the way
        ' GetSQLSortierung uses them.
        If Not UtilString.IsStringLeer(SortierOpt1) Then
            SortEingrenz = CType(GenSortKrit.GetObjectToString(SortierOpt1), AdrEingrenzFilterSortierung)
            Me.m_SortierenFirstSortCrit = SortEingrenz
            If Not UtilString.IsStringLeer(SortierOpt2) Then
                SortEingrenz = CType(GenSortKrit.GetObjectToString(SortierOpt2), AdrEingrenzFilterSortierung)
                Me.m_SortierenSecondSortCrit = SortEingrenz
            End If
        End If

        Me.m_UmsatzNettoVon = UtilDouble.NZ(tab.Rows(0)("UmsatzNettoVon"))
        Me.m_UmsatzNettoBis = UtilDouble.NZ(tab.Rows(0)("UmsatzNettoBis"))

        Me.m_UmsatzDatumText = UtilString.NZ(tab.Rows(0)("UmsatzDatumText"))
        Me.m_UmsatzDatum = New DateRange(UtilDate.NZ(tab.Rows(0)("UmsatzDatumVon"), Date.Today), UtilDate.NZ(tab.Rows(0)("UmsatzDatumBis"), Date.Today))
        Me.m_UmsatzInclFremd = UtilBool.NZ(tab.Rows(0)("UmsatzInclFremd"), False)

        FilterInteressen(0) = UtilString.NZ(tab.Rows(0)("FilterInteresseStr1"))
        FilterInteressen(1) = UtilString.NZ(tab.Rows(0)("FilterInteresseStr2"))
        FilterInteressen(2) = UtilString.NZ(tab.Rows(0)("FilterInteresseStr3"))
        FilterInteressen(3) = UtilString.NZ(tab.Rows(0)("FilterInteresseStr4"))

        Dim GenInteresseKrit As New ObjectStringGenerator(GetType(AdrEingrenzFilterInteresse))
        For i As Integer = 0 To 3
            If Not UtilString.IsStringLeer(FilterInteressen(i)) Then
                Dim Interesse As AdrEingrenzFilterInteresse = CType(GenInteresseKrit.GetObjectToString(FilterInteressen(i)), AdrEingrenzFilterInteresse)
                Me.m_Interessen.Add(Interesse)
            Else
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Encodes the criteria into fixed slots (six field, two sort and four interest) and writes
    ''' them. Unused slots are saved as empty strings, which LoadFilter reads as the end of a list.
    ''' More than six field entries or four interest entries exceed the slot arrays and raise an
    ''' index error.
    ''' </summary>
    Public Sub SaveFilter()

        Dim FilterFelder() As String = {"", "", "", "", "", ""}
        Dim SortierOpt1 As String = ""
        Dim SortierOpt2 As String = ""
        Dim FilterInteressen() As String = {"", "", "", ""}
        Dim i As Integer

        i = 0
        Dim genFeldKrit As New ObjectStringGenerator(GetType(AdrEingrenzFilterFeldEingrenzung))
        For Each Feldkrit As AdrEingrenzFilterFeldEingrenzung In Me.m_FilterFelder
            FilterFelder(i) = genFeldKrit.GetStringToObject(Feldkrit)
            i += 1
        Next

        Dim genSortKrit As New ObjectStringGenerator(GetType(AdrEingrenzFilterSortierung))
        If Me.m_SortierenFirstSortCrit IsNot Nothing Then
            SortierOpt1 = genSortKrit.GetStringToObject(Me.m_SortierenFirstSortCrit)
        End If
        If Me.m_SortierenSecondSortCrit IsNot Nothing Then
            SortierOpt2 = genSortKrit.GetStringToObject(Me.m_SortierenSecondSortCrit)
        End If

        i = 0
        Dim genInteresseKrit As New ObjectStringGenerator(GetType(AdrEingrenzFilterInteresse))
        For Each Interesse As AdrEingrenzFilterInteresse In Me.m_Interessen
            FilterInteressen(i) = genInteresseKrit.GetStringToObject(Interesse)
            i += 1
        Next

        ' ID 0 or less means no row exists yet, so the filter is inserted and the new ID is
        ' recovered afterwards. Otherwise the row with that ID is updated.
        If Me.m_ID <= 0 Then

            Dim isi As New SqlShortInsert("AdrSuchErweitertEingrenzungen")
            isi.AddFeldWithValue("Global", m_GlobalFilter)
            ' The computer ID is written on both insert and update, and SetNewID relies on it to
            ' find the inserted row.
            isi.AddFeldWithValue("RechnerId", AdrConnect.SqlConnector.GetSqlComputerId)
            isi.AddFeldWithValue("Bezeichnung", m_Bezeichnung)
            isi.AddFeldWithValue("Gruppe", m_Gruppe)
            isi.AddFeldWithValue("UnterGruppe", m_FilterUnterGruppe)
            isi.AddFeldWithValue("UmsatzNettoVon", m_UmsatzNettoVon)
            isi.AddFeldWithValue("UmsatzNettoBis", m_UmsatzNettoBis)
            isi.AddFeldWithValue("UmsatzDatumText", m_UmsatzDatumText)
            isi.AddFeldWithValue("UmsatzDatumVon", m_UmsatzDatum.Von)
            isi.AddFeldWithValue("UmsatzDatumBis", m_UmsatzDatum.Bis)
            isi.AddFeldWithValue("UmsatzInclFremd", m_UmsatzInclFremd)
            isi.AddFeldWithValue("FilterFeldStr1", FilterFelder(0))
            isi.AddFeldWithValue("FilterFeldStr2", FilterFelder(1))
            isi.AddFeldWithValue("FilterFeldStr3", FilterFelder(2))
            isi.AddFeldWithValue("FilterFeldStr4", FilterFelder(3))
            isi.AddFeldWithValue("FilterFeldStr5", FilterFelder(4))
            isi.AddFeldWithValue("FilterFeldStr6", FilterFelder(5))
            isi.AddFeldWithValue("SortierOptionStr1", SortierOpt1)
            isi.AddFeldWithValue("SortierOptionStr2", SortierOpt2)
            isi.AddFeldWithValue("FilterInteresseStr1", FilterInteressen(0))
            isi.AddFeldWithValue("FilterInteresseStr2", FilterInteressen(1))
            isi.AddFeldWithValue("FilterInteresseStr3", FilterInteressen(2))
            isi.AddFeldWithValue("FilterInteresseStr4", FilterInteressen(3))
            isi.Execute()

            ' Must run after Execute, because it reads the largest ID among rows carrying this
            ' computer's RechnerId.
            SetNewID()

        Else

            ' Writes the same columns as the insert branch, so both lists need the same change
            ' whenever a column is added.
            Dim usu As New SqlShortUpdate("AdrSuchErweitertEingrenzungen", "ID=" & m_ID)
            usu.AddFeldWithValue("Global", m_GlobalFilter)
            usu.AddFeldWithValue("RechnerId", AdrConnect.SqlConnector.GetSqlComputerId)
            usu.AddFeldWithValue("Bezeichnung", m_Bezeichnung)
            usu.AddFeldWithValue("Gruppe", m_Gruppe)
            usu.AddFeldWithValue("UnterGruppe", m_FilterUnterGruppe)
            usu.AddFeldWithValue("UmsatzNettoVon", m_UmsatzNettoVon)
            usu.AddFeldWithValue("UmsatzNettoBis", m_UmsatzNettoBis)
            usu.AddFeldWithValue("UmsatzDatumText", m_UmsatzDatumText)
            usu.AddFeldWithValue("UmsatzDatumVon", m_UmsatzDatum.Von)
            usu.AddFeldWithValue("UmsatzDatumBis", m_UmsatzDatum.Bis)
            usu.AddFeldWithValue("UmsatzInclFremd", m_UmsatzInclFremd)
            usu.AddFeldWithValue("FilterFeldStr1", FilterFelder(0))
            usu.AddFeldWithValue("FilterFeldStr2", FilterFelder(1))
            usu.AddFeldWithValue("FilterFeldStr3", FilterFelder(2))
            usu.AddFeldWithValue("FilterFeldStr4", FilterFelder(3))
            usu.AddFeldWithValue("FilterFeldStr5", FilterFelder(4))
            usu.AddFeldWithValue("FilterFeldStr6", FilterFelder(5))
            usu.AddFeldWithValue("SortierOptionStr1", SortierOpt1)
            usu.AddFeldWithValue("SortierOptionStr2", SortierOpt2)
            usu.AddFeldWithValue("FilterInteresseStr1", FilterInteressen(0))
            usu.AddFeldWithValue("FilterInteresseStr2", FilterInteressen(1))
            usu.AddFeldWithValue("FilterInteresseStr3", FilterInteressen(2))
            usu.AddFeldWithValue("FilterInteresseStr4", FilterInteressen(3))
            usu.Execute()

        End If

    End Sub

    ''' <summary>
    ''' Deletes the stored row, but a filter that was never saved (ID 0 or less) is left alone. m_ID
    ''' keeps its value afterwards.
    ''' </summary>
    Public Sub Löschen()

        If Me.m_ID <= 0 Then
            Exit Sub
        End If

        AdrConnect.SqlConnector.RunSql("DELETE FROM AdrSuchErweitertEingrenzungen WHERE ID=" & m_ID)

    End Sub

    ''' <summary>
    ''' Takes the highest ID among rows whose RechnerId equals this computer's ID, with single
    ''' quotes in that ID doubled.
    ''' </summary>
    Private Sub SetNewID()
        Me.m_ID = CInt(AdrConnect.SqlConnector.DMax("ID", "AdrSuchErweitertEingrenzungen", "RechnerId='" & Replace(AdrConnect.SqlConnector.GetSqlComputerId, "'", "''") & "'"))
    End Sub

    Public Property ID() As Integer
        Get
            Return Me.m_ID
        End Get
        Set(ByVal Value As Integer)
            Me.m_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the boolean as text. The getter returns its CStr form, and the setter accepts
    ''' anything CBool converts, such as "True" or "False"; other text raises an
    ''' InvalidCastException.
    ''' </summary>
    Public Property GlobalFilter() As String
        Get
            Return CStr(Me.m_GlobalFilter)
        End Get
        Set(ByVal Value As String)
            Me.m_GlobalFilter = CBool(Value)
        End Set
    End Property

    Public Property Bezeichnung() As String
        Get
            Return Me.m_Bezeichnung
        End Get
        Set(ByVal Value As String)
            Me.m_Bezeichnung = Value
        End Set
    End Property

    Public Property Gruppe() As AdrGruppe
        Get
            Return Me.m_Gruppe
        End Get
        Set(ByVal Value As AdrGruppe)
            Me.m_Gruppe = Value
        End Set
    End Property
    Public Property FilterUnterGruppe() As Integer
        Get
            Return Me.m_FilterUnterGruppe
        End Get
        Set(ByVal Value As Integer)
            Me.m_FilterUnterGruppe = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting this replaces the list reference. GetSQLFelder tolerates Nothing, but
    ''' GetSQLFelderSelect and SaveFilter iterate the list directly.
    ''' </summary>
    Public Property FilterFelder() As List(Of AdrEingrenzFilterFeldEingrenzung)
        Get
            Return Me.m_FilterFelder
        End Get
        Set(ByVal Value As List(Of AdrEingrenzFilterFeldEingrenzung))
            Me.m_FilterFelder = Value
        End Set
    End Property

    ''' <summary>
    ''' The second sort criterion has no effect unless this one has a non-empty SortiertNach.
    ''' </summary>
    Public Property SortierenFirstSortCrit() As AdrEingrenzFilterSortierung
        Get
            Return Me.m_SortierenFirstSortCrit
        End Get
        Set(ByVal Value As AdrEingrenzFilterSortierung)
            Me.m_SortierenFirstSortCrit = Value
        End Set
    End Property

    Public Property SortierenSecondSortCrit() As AdrEingrenzFilterSortierung
        Get
            Return Me.m_SortierenSecondSortCrit
        End Get
        Set(ByVal Value As AdrEingrenzFilterSortierung)
            Me.m_SortierenSecondSortCrit = Value
        End Set
    End Property

    ''' <summary>
    ''' Together with UmsatzNettoBis, this only decides whether GetSQLFelderSelect adds
    ''' SumUmsatzNetto; no condition on the amount is built here.
    ''' </summary>
    Public Property UmsatzNettoVon() As Double
        Get
            Return Me.m_UmsatzNettoVon
        End Get
        Set(ByVal Value As Double)
            Me.m_UmsatzNettoVon = Value
        End Set
    End Property

    Public Property UmsatzNettoBis() As Double
        Get
            Return Me.m_UmsatzNettoBis
        End Get
        Set(ByVal Value As Double)
            Me.m_UmsatzNettoBis = Value
        End Set

    End Property

    ''' <summary>
    ''' Used here only for the span comparison in GetSQLFelderSelect and for storage in SaveFilter.
    ''' </summary>
    Public Property UmsatzDatum() As DateRange
        Get
            Return Me.m_UmsatzDatum
        End Get
        Set(ByVal Value As DateRange)
            Me.m_UmsatzDatum = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored and loaded alongside UmsatzDatum; no SQL built here reads it.
    ''' </summary>
    Public Property UmsatzDatumText() As String
        Get
            Return Me.m_UmsatzDatumText
        End Get
        Set(ByVal Value As String)
            Me.m_UmsatzDatumText = Value
        End Set
    End Property

    Public Property UmsatzInclFremd() As Boolean
        Get
            Return Me.m_UmsatzInclFremd
        End Get
        Set(ByVal Value As Boolean)
            Me.m_UmsatzInclFremd = Value
        End Set
    End Property

    ''' <summary>
    ''' As with FilterFelder, GetSQLInteressen tolerates Nothing, but SaveFilter does not.
    ''' </summary>
    Public Property Interessen() As List(Of AdrEingrenzFilterInteresse)
        Get
            Return Me.m_Interessen
        End Get
        Set(ByVal Value As List(Of AdrEingrenzFilterInteresse))
            Me.m_Interessen = Value
        End Set
    End Property

End Class

''' <summary>
''' One field criterion: a link word to the previous criterion, a column chosen by name or by
''' UserDef number, a comparison option and its values.
''' </summary>
Public Class AdrEingrenzFilterFeldEingrenzung

    ''' <summary>
    ''' Columns listed here or in DateFelder get no % wildcards in GetVergleichMit and no Z suffix
    ''' in GetFilterVergleichBis. The lookup uses m_FilterFeldName, not the UserDef name.
    ''' </summary>
    Private NumericFelder() As String = {"Nummer", "MwSt", "MwStSatz", "Regie Zahlungsziel", "Regie Skontoziel", "Regie Skontosatz", "Projekt Zahlungsziel", "Projekt Skontoziel", "Projekt Skontosatz", "Bonität"}
    Private DateFelder() As String = {"Anlagedatum", "MandatsDatum"}

    Private m_FilterVerknüpfung As AdrEingrenzFilterVerknüpfungOption = AdrEingrenzFilterVerknüpfungOption.Nix
    Private m_FilterFeldName As String
    ''' <summary>
    ''' -1 means the column is m_FilterFeldName; any other value selects column UserDefN instead.
    ''' </summary>
    Private m_FilterFeldUserDefNummer As Integer = -1
    Private m_FilterVergleich As AdrEingrenzFilterVergleichOption = AdrEingrenzFilterVergleichOption.Nix
    Private m_FilterVergleichMit As String
    Private m_FilterVergleichVon As String
    Private m_FilterVergleichBis As String

    ''' <summary>
    ''' Nix, and any value not listed, returns "", which is how the first criterion in GetSQLFelder
    ''' adds no link word.
    ''' </summary>
    Public Function GetFilterVerknüpfungSql() As String

        Select Case Me.m_FilterVerknüpfung

            Case AdrEingrenzFilterVerknüpfungOption.Nix
                Return ""
            Case AdrEingrenzFilterVerknüpfungOption.Oder
                Return "OR"
            Case AdrEingrenzFilterVerknüpfungOption.Und
                Return "AND"

        End Select

        Return ""

    End Function

    ''' <summary>
    ''' Nix, Enthält and Gleich all use LIKE, with the wildcards supplied by GetVergleichMit, except
    ''' that UserDef11 and UserDef12 use = instead. Leer, NichtLeer and VonBis return "" because
    ''' GetSQLFelder writes those conditions itself.
    ''' </summary>
    Public Function GetFiterVergleichZeichen() As String

        Select Case Me.m_FilterVergleich

            Case AdrEingrenzFilterVergleichOption.Nix, AdrEingrenzFilterVergleichOption.Enthält, AdrEingrenzFilterVergleichOption.Gleich

                Dim feld As String = Me.GetFeldNameInclUserDef
                If feld = "UserDef11" OrElse feld = "UserDef12" Then
                    Return " = "
                End If
                Return " LIKE "

            Case AdrEingrenzFilterVergleichOption.GroeßerAls
                Return ">"

            Case AdrEingrenzFilterVergleichOption.GroeßerOderGleich
                Return ">="

            Case AdrEingrenzFilterVergleichOption.KleinerAls
                Return "<"

            Case AdrEingrenzFilterVergleichOption.KleinerOderGleich
                Return "<="

            Case AdrEingrenzFilterVergleichOption.Leer
                Return ""

            Case AdrEingrenzFilterVergleichOption.NichtLeer
                Return ""

            Case AdrEingrenzFilterVergleichOption.Ungleich
                Return "<>"

            Case AdrEingrenzFilterVergleichOption.VonBis
                Return ""

        End Select

        Return ""

    End Function

    ''' <summary>
    ''' Number 7 gives UserDef7 regardless of FilterFeldName, while -1 gives the plain name.
    ''' </summary>
    Public Function GetFeldNameInclUserDef() As String
        If Me.m_FilterFeldUserDefNummer <> -1 Then
            Return "UserDef" & CStr(Me.m_FilterFeldUserDefNummer)
        End If
        Return Me.m_FilterFeldName
    End Function

    ''' <summary>
    ''' Enthält on a text column wraps the value as %value%, and option 0 on a text column appends %
    ''' for a prefix match. Date columns and UserDef11/12 go through UtilDate.NZ with 1/1/1900 as
    ''' fallback and come back as date text. Anything else is returned unchanged; for example,
    ''' Enthält on Ort with Bau gives %Bau%.
    ''' </summary>
    Public Function GetVergleichMit() As String

        Dim Feld As String = GetFeldNameInclUserDef()

        If Me.m_FilterVergleich = AdrEingrenzFilterVergleichOption.Enthält AndAlso UtilArray.IsElementInArray(NumericFelder, Me.m_FilterFeldName) = False AndAlso UtilArray.IsElementInArray(DateFelder, Me.m_FilterFeldName) = False AndAlso Feld <> "UserDef11" AndAlso Feld <> "UserDef12" Then
            Return "%" & Me.m_FilterVergleichMit & "%"
        ElseIf Me.m_FilterVergleich = 0 AndAlso UtilArray.IsElementInArray(NumericFelder, Me.m_FilterFeldName) = False AndAlso UtilArray.IsElementInArray(DateFelder, Me.m_FilterFeldName) = False AndAlso Feld <> "UserDef11" AndAlso Feld <> "UserDef12" Then
            Return Me.m_FilterVergleichMit & "%"
        ElseIf UtilArray.IsElementInArray(DateFelder, Me.m_FilterFeldName) OrElse Feld = "UserDef11" OrElse Feld = "UserDef12" Then
            Return CStr(UtilDate.NZ(CObj(m_FilterVergleichMit), #1/1/1900#))
        Else
            Return Me.m_FilterVergleichMit
        End If
    End Function

    ''' <summary>
    ''' Builds a single-criterion fragment for callers outside GetSQLFelder. It ignores the link
    ''' option, builds no Leer, NichtLeer or VonBis form and leaves * unconverted.
    ''' </summary>
    Public Function GetSqlKritKomplett() As String
        Return " AND (MasterTable.[" & Me.GetFeldNameInclUserDef & "] " & Me.GetFiterVergleichZeichen & " '" & Replace(Me.GetVergleichMit, "'", "''") & "')"
    End Function

    ''' <summary>
    ''' For text columns, appends Z so that values starting with the bound still fall inside the
    ''' range: Bis M becomes MZ, so MEIER &lt;= MZ holds. Numeric, date and UserDef11/12 columns get
    ''' the bound unchanged.
    ''' </summary>
    Public Function GetFilterVergleichBis() As String

        Dim Feld As String = Me.GetFeldNameInclUserDef
        If UtilArray.IsElementInArray(Me.NumericFelder, Me.m_FilterFeldName) OrElse UtilArray.IsElementInArray(Me.DateFelder, Me.m_FilterFeldName) OrElse Feld = "UserDef11" OrElse Feld = "UserDef12" Then
            Return Me.m_FilterVergleichBis
        End If

        Return Me.m_FilterVergleichBis & "Z"

    End Function

    Public Property FilterVerknüpfung() As AdrEingrenzFilterVerknüpfungOption
        Get
            Return Me.m_FilterVerknüpfung
        End Get
        Set(ByVal Value As AdrEingrenzFilterVerknüpfungOption)
            Me.m_FilterVerknüpfung = Value
        End Set
    End Property

    Public Property FilterFeldName() As String
        Get
            Return Me.m_FilterFeldName
        End Get
        Set(ByVal Value As String)
            Me.m_FilterFeldName = Value
        End Set
    End Property

    Public Property FilterFeldUserDefNummer() As Integer
        Get
            Return Me.m_FilterFeldUserDefNummer
        End Get
        Set(ByVal Value As Integer)
            Me.m_FilterFeldUserDefNummer = Value
        End Set
    End Property

    Public Property FilterVergleich() As AdrEingrenzFilterVergleichOption
        Get
            Return Me.m_FilterVergleich
        End Get
        Set(ByVal Value As AdrEingrenzFilterVergleichOption)
            Me.m_FilterVergleich = Value
        End Set
    End Property

    ''' <summary>
    ''' Raw value as entered; GetVergleichMit adds wildcards or date formatting before it reaches
    ''' SQL.
    ''' </summary>
    Public Property FilterVergleichMit() As String
        Get
            Return Me.m_FilterVergleichMit
        End Get
        Set(ByVal Value As String)
            Me.m_FilterVergleichMit = Value
        End Set
    End Property

    Public Property FilterVergleichVon() As String
        Get
            Return Me.m_FilterVergleichVon
        End Get
        Set(ByVal Value As String)
            Me.m_FilterVergleichVon = Value
        End Set
    End Property

    ''' <summary>
    ''' Raw upper bound as entered; the SQL uses GetFilterVergleichBis instead.
    ''' </summary>
    Public Property FilterVergleichBis() As String
        Get
            Return Me.m_FilterVergleichBis
        End Get
        Set(ByVal Value As String)
            Me.m_FilterVergleichBis = Value
        End Set
    End Property

End Class
