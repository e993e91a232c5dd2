''' <summary>
''' Builds SQL text fragments for one search criterion on one column. The constructor fixes the
''' column, its SqlDbType, the comparison kind, the search term, a 1-based field index, a bit mask
''' and an optional target field. SQLString_WhereClause turns these into a boolean predicate.
''' SQLString_AddValueFound turns them into an integer expression that is 2^(index-1) on a match and
''' 0 otherwise, so these expressions from several fields can be summed into a bit pattern of which
''' fields matched. SQLString_SaveFoundFieldValue wraps that expression so the column value is
''' copied only on a match. Each generator returns an empty string when its gate fails or when no
''' branch covers the type and comparison.
''' </summary>
Public Class evrovanBaseSQLFieldSearch

    Private intTyp As SqlDbType
    Private strDBFeldname As String
    Private strDBFeldnameGefunden As String
    Private strSuchbegriff As String
    Private strDBFeldnameFound As String
    Private intFaktor As Int32

    ''' <summary>
    ''' 1-based bit position of this field in the found-bits pattern. The constructor always
    ''' overwrites the -1 start value.
    ''' </summary>
    Private intIndex As Int32 = -1
    Private objSearchParent As evrovanBaseSQLSearch
    Private intSearchVergleichArt As evrovanSearchFeldVergleich
    Private intSucheBitMuster As Int32 ' Akkumulator für Felder, in denen der Suchbegriff gefunden wird.

    ''' <summary>
    ''' Choose is 1-based, so the enum's integer value 1 maps to "enthält", 2 to "entspricht" and so
    ''' on up to 9 for "&lt;=". Choose returns Nothing for any value outside 1..9.
    ''' </summary>
    Public Shared Function GetVergleichartText(ByVal VergleichArt As Quatero.Basis.Datenbank.evrovanSearchFeldVergleich) As String
        Return Choose(CInt(VergleichArt), _
                        "enthält", _
                        "entspricht", _
                        "beginnt mit", _
                        "endet mit", _
                        "enthält nicht", _
                        ">", _
                        ">=", _
                        "<", _
                        "<=")
    End Function

    ''' <summary>
    ''' Three output shapes are chosen by FormatOption: an ODBC { ts '...' } escape for "MSSQL", a
    ''' time-only #...# literal for "ZEIT", and a #m/d/yyyy ...# literal otherwise. Every call in
    ''' this class passes no option, so the default branch is the one used.
    ''' </summary>
    Private Function KonvertDatumforSQL(ByVal Datum As Date, Optional ByVal FormatOption As String = "") As String
        Select Case FormatOption
            Case "MSSQL" : Return "{ ts '" + Format(Datum, "yyyy-mm-dd hh:nn:ss") + "'}"
            Case "ZEIT" : Return Format(Datum, "\#hh:nn:ss\#") ' Misst ohne Datum
            Case Else : Return Format(Datum, "\#m\/d\/yyyy hh:nn:ss\#")
        End Select
    End Function

    ''' <summary>
    ''' Doubles each single quote so the term can sit inside a '...' SQL literal, e.g. O'Neil
    ''' becomes O''Neil. Only quotes are changed, so % and _ in the term keep their LIKE meaning. A
    ''' Nothing term is returned unchanged.
    ''' </summary>
    Private Function SuchbegriffLiteral() As String
        If Me.Suchbegriff Is Nothing Then Return Me.Suchbegriff
        Return Me.Suchbegriff.Replace("'", "''")
    End Function

    Public Property SearchParent() As evrovanBaseSQLSearch
        Get
            Return objSearchParent
        End Get
        Set(ByVal Value As evrovanBaseSQLSearch)
            objSearchParent = Value
        End Set
    End Property

    Public Property Suchbegriff() As String
        Get
            Return strSuchbegriff
        End Get
        Set(ByVal Value As String)
            strSuchbegriff = Value
        End Set
    End Property

    ''' <summary>
    ''' Yields "CASE WHEN &lt;found expression&gt;&lt;&gt;0 THEN column ELSE '' END". On a match the
    ''' column value goes into the requested target field, and an empty string goes in otherwise. It
    ''' needs a key field and a save target set at construction, a passing mask gate, and
    ''' FürZielFeld equal to the save target. In every other case it returns "".
    ''' </summary>
    Public Function SQLString_SaveFoundFieldValue(ByVal FürZielFeld As String) As String
        If KeyFoundField <> "" And strDBFeldnameFound <> "" Then
            ' The mask is ANDed with the index number itself, and any nonzero result counts as
            ' True. With the default mask 2147483647 every positive index passes. An index of 0
            ' never passes.
            If (SuchBitMaske And FoundInFieldIndex()) Then
                If FürZielFeld = strDBFeldnameFound Then Return "CASE WHEN " + SQLString_AddValueFound(FürZielFeld) + "<>0 THEN " + strDBFeldname + " ELSE '' END"
            End If
        End If
        Return ""
    End Function

    Public Function SQLString_AddValueFound() As String
        Return SQLString_AddValueFound("")
    End Function

    ''' <summary>
    ''' FürZielFeld selects which caller target this criterion answers for. "" accepts any target,
    ''' and otherwise it must equal the key field or the save target. Every non-empty result
    ''' evaluates to 0 or 2^(index-1). Example: index 3 gives the factor 4, so a match in this field
    ''' sets bit 2 of a summed pattern.
    ''' </summary>
    Public Function SQLString_AddValueFound(ByVal FürZielFeld As String) As String
        If KeyFoundField <> "" Then

            If (SuchBitMaske And FoundInFieldIndex()) AndAlso (FürZielFeld = "" Or FürZielFeld = KeyFoundField Or FürZielFeld = strDBFeldnameFound) Then
                Select Case intTyp
                    Case SqlDbType.NVarChar, SqlDbType.Text, SqlDbType.VarChar
                        Select Case intSearchVergleichArt
                            ' Math.Pow returns a Double. Its ToString prints whole powers of two
                            ' without decimals, e.g. index 1 gives "1" and index 5 gives "16".
                            Case evrovanSearchFeldVergleich.Kleiner : Return "CASE WHEN ISNULL(" + strDBFeldname + ",'') < '" + SuchbegriffLiteral() + "' THEN " + Math.Pow(2, FoundInFieldIndex() - 1).ToString + " ELSE 0 END"
                            Case evrovanSearchFeldVergleich.KleinerGleich : Return "CASE WHEN ISNULL(" + strDBFeldname + ",'') <= '" + SuchbegriffLiteral() + "' THEN " + Math.Pow(2, FoundInFieldIndex() - 1).ToString + " ELSE 0 END"
                            Case evrovanSearchFeldVergleich.Größer : Return "CASE WHEN ISNULL(" + strDBFeldname + ",'') > '" + SuchbegriffLiteral() + "' THEN " + Math.Pow(2, FoundInFieldIndex() - 1).ToString + " ELSE 0 END"
                            Case evrovanSearchFeldVergleich.GrößerGleich : Return "CASE WHEN ISNULL(" + strDBFeldname + ",'') >= '" + SuchbegriffLiteral() + "' THEN " + Math.Pow(2, FoundInFieldIndex() - 1).ToString + " ELSE 0 END"
                            ' CHARINDEX returns 0 when the term is absent and the position
                            ' otherwise. SIGN turns that into 0 or 1, and 1 minus it gives 1 only
                            ' when the term is absent. A NULL column is treated as ''.
                            Case evrovanSearchFeldVergleich.EnthältNicht : Return "(1-SIGN(CHARINDEX('" + SuchbegriffLiteral() + "',ISNULL(" + strDBFeldname + ",''))))*" + Math.Pow(2, FoundInFieldIndex() - 1).ToString
                            ' The LEN factor forces 0 for an empty or NULL column, so that case
                            ' never counts as a match.
                            Case evrovanSearchFeldVergleich.Enthält : Return "SIGN(LEN(ISNULL(" + strDBFeldname + ",''))*CHARINDEX('" + SuchbegriffLiteral() + "',ISNULL(" + strDBFeldname + ",'')))*" + Math.Pow(2, FoundInFieldIndex() - 1).ToString
                            ' RIGHT takes as many characters as the unescaped term has, so the
                            ' term can only be found at position 1. For example, term "ung" and
                            ' value "Rechnung" give CHARINDEX = 1 and 1 & 1 = 1, while a miss
                            ' gives 0. Me.Suchbegriff must not be Nothing here because its Length
                            ' is read.
                            Case evrovanSearchFeldVergleich.EndetMit : Return "SIGN(CHARINDEX('" + SuchbegriffLiteral() + "',RIGHT(ISNULL(" + strDBFeldname + ",'')," + Me.Suchbegriff.Length.ToString + ")) & 1)*" + Math.Pow(2, FoundInFieldIndex() - 1).ToString
                            Case evrovanSearchFeldVergleich.FängtAnMit : Return "SIGN(CHARINDEX('" + SuchbegriffLiteral() + "',LEFT(ISNULL(" + strDBFeldname + ",'')," + Me.Suchbegriff.Length.ToString + ")) & 1)*" + Math.Pow(2, FoundInFieldIndex() - 1).ToString
                            ' Both containment checks are nonzero only when each string contains
                            ' the other, which means the two are equal under the column collation.
                            ' Example: term "Meier" and value "Meier" gives 1*1, while the value
                            ' "Meierhof" gives 1*0 = 0.
                            Case evrovanSearchFeldVergleich.Entspricht : Return "SIGN(CHARINDEX('" + SuchbegriffLiteral() + "',ISNULL(" + strDBFeldname + ",''))*CHARINDEX(ISNULL(" + strDBFeldname + ",''),'" + SuchbegriffLiteral() + "'))*" + Math.Pow(2, FoundInFieldIndex() - 1).ToString
                        End Select
                    ' For integer columns the term is written into the SQL unquoted, and only
                    ' after IsNumeric accepts it. A non-numeric term falls through to "".
                    Case SqlDbType.BigInt, SqlDbType.Int, SqlDbType.SmallInt, SqlDbType.TinyInt
                        If IsNumeric(Me.Suchbegriff) Then
                            Select Case intSearchVergleichArt
                                Case evrovanSearchFeldVergleich.Kleiner : Return "CASE WHEN ISNULL(" + strDBFeldname + ",0) < " + Me.Suchbegriff + " THEN " + Math.Pow(2, FoundInFieldIndex() - 1).ToString + " ELSE 0 END"
                                Case evrovanSearchFeldVergleich.KleinerGleich : Return "CASE WHEN ISNULL(" + strDBFeldname + ",0) <= " + Me.Suchbegriff + " THEN " + Math.Pow(2, FoundInFieldIndex() - 1).ToString + " ELSE 0 END"
                                Case evrovanSearchFeldVergleich.Größer : Return "CASE WHEN ISNULL(" + strDBFeldname + ",0) > " + Me.Suchbegriff + " THEN " + Math.Pow(2, FoundInFieldIndex() - 1).ToString + " ELSE 0 END"
                                Case evrovanSearchFeldVergleich.GrößerGleich : Return "CASE WHEN ISNULL(" + strDBFeldname + ",0) >= " + Me.Suchbegriff + " THEN " + Math.Pow(2, FoundInFieldIndex() - 1).ToString + " ELSE 0 END"
                                ' These text-style checks let CHARINDEX and LEFT/RIGHT work on the
                                ' integer column's converted text, so "12" is found in 3124.
                                Case evrovanSearchFeldVergleich.EnthältNicht : Return "(1-SIGN(CHARINDEX('" + SuchbegriffLiteral() + "',ISNULL(" + strDBFeldname + ",''))))*" + Math.Pow(2, FoundInFieldIndex() - 1).ToString
                                Case evrovanSearchFeldVergleich.Enthält : Return "SIGN(CHARINDEX('" + SuchbegriffLiteral() + "',ISNULL(" + strDBFeldname + ",'')))*" + Math.Pow(2, FoundInFieldIndex() - 1).ToString
                                Case evrovanSearchFeldVergleich.EndetMit : Return "SIGN(CHARINDEX('" + SuchbegriffLiteral() + "',RIGHT(ISNULL(" + strDBFeldname + ",'')," + Me.Suchbegriff.Length.ToString + ")) & 1)*" + Math.Pow(2, FoundInFieldIndex() - 1).ToString
                                Case evrovanSearchFeldVergleich.FängtAnMit : Return "SIGN(CHARINDEX('" + SuchbegriffLiteral() + "',LEFT(ISNULL(" + strDBFeldname + ",'')," + Me.Suchbegriff.Length.ToString + ")) & 1)*" + Math.Pow(2, FoundInFieldIndex() - 1).ToString
                                Case evrovanSearchFeldVergleich.Entspricht : Return "CASE WHEN ISNULL(" + strDBFeldname + ",0) = " + Me.Suchbegriff + " THEN " + Math.Pow(2, FoundInFieldIndex() - 1).ToString + " ELSE 0 END"
                            End Select
                        End If
                    ' A term that parses as a date is compared against a literal built by
                    ' KonvertDatumforSQL. The term string is converted to Date implicitly on the
                    ' way into that call.
                    Case SqlDbType.DateTime
                        If IsDate(Me.Suchbegriff) Then
                            Select Case intSearchVergleichArt
                                Case evrovanSearchFeldVergleich.Kleiner : Return "CASE WHEN ISNULL(" + strDBFeldname + ",'') < " + KonvertDatumforSQL(Me.Suchbegriff) + " THEN " + Math.Pow(2, FoundInFieldIndex() - 1).ToString + " ELSE 0 END"
                                Case evrovanSearchFeldVergleich.KleinerGleich : Return "CASE WHEN ISNULL(" + strDBFeldname + ",'') <= " + KonvertDatumforSQL(Me.Suchbegriff) + " THEN " + Math.Pow(2, FoundInFieldIndex() - 1).ToString + " ELSE 0 END"
                                Case evrovanSearchFeldVergleich.Größer : Return "CASE WHEN ISNULL(" + strDBFeldname + ",'') > " + KonvertDatumforSQL(Me.Suchbegriff) + " THEN " + Math.Pow(2, FoundInFieldIndex() - 1).ToString + " ELSE 0 END"
                                Case evrovanSearchFeldVergleich.GrößerGleich : Return "CASE WHEN ISNULL(" + strDBFeldname + ",'') >= " + KonvertDatumforSQL(Me.Suchbegriff) + " THEN " + Math.Pow(2, FoundInFieldIndex() - 1).ToString + " ELSE 0 END"
                                ' Style 104 renders the column as dd.mm.yyyy text, so the
                                ' contains, starts-with and ends-with checks run against that
                                ' 10-character form.
                                Case evrovanSearchFeldVergleich.EnthältNicht : Return "(1-SIGN(CHARINDEX('" + SuchbegriffLiteral() + "',CONVERT(varchar(10),ISNULL(" + strDBFeldname + ",''),104))))*" + Math.Pow(2, FoundInFieldIndex() - 1).ToString
                                Case evrovanSearchFeldVergleich.Enthält : Return "SIGN(CHARINDEX('" + SuchbegriffLiteral() + "',CONVERT(varchar(10),ISNULL(" + strDBFeldname + ",''),104) ))*" + Math.Pow(2, FoundInFieldIndex() - 1).ToString
                                Case evrovanSearchFeldVergleich.EndetMit : Return "SIGN(CHARINDEX('" + SuchbegriffLiteral() + "',RIGHT(CONVERT(varchar(10),ISNULL(" + strDBFeldname + ",''),104) ," + Me.Suchbegriff.Length.ToString + ")) & 1)*" + Math.Pow(2, FoundInFieldIndex() - 1).ToString
                                Case evrovanSearchFeldVergleich.FängtAnMit : Return "SIGN(CHARINDEX('" + SuchbegriffLiteral() + "',LEFT(CONVERT(varchar(10),ISNULL(" + strDBFeldname + ",''),104)," + Me.Suchbegriff.Length.ToString + ")) & 1)*" + Math.Pow(2, FoundInFieldIndex() - 1).ToString
                                Case evrovanSearchFeldVergleich.Entspricht : Return "CASE WHEN ISNULL(" + strDBFeldname + ",0) = " + KonvertDatumforSQL(Me.Suchbegriff) + " THEN " + Math.Pow(2, FoundInFieldIndex() - 1).ToString + " ELSE 0 END"
                            End Select
                        ElseIf IsNumeric(Me.Suchbegriff) Then
                            Select Case intSearchVergleichArt
                                Case evrovanSearchFeldVergleich.Kleiner : Return ""
                                Case evrovanSearchFeldVergleich.KleinerGleich : Return ""
                                Case evrovanSearchFeldVergleich.Größer : Return ""
                                Case evrovanSearchFeldVergleich.GrößerGleich : Return ""
                                Case evrovanSearchFeldVergleich.EnthältNicht : Return ""
                                Case evrovanSearchFeldVergleich.Enthält : Return "SIGN(CHARINDEX('" + SuchbegriffLiteral() + "',CONVERT(varchar(10),ISNULL(" + strDBFeldname + ",''),104)))*" + Math.Pow(2, FoundInFieldIndex() - 1).ToString
                                Case evrovanSearchFeldVergleich.EndetMit : Return "SIGN(CHARINDEX('" + SuchbegriffLiteral() + "',RIGHT(CONVERT(varchar(10),ISNULL(" + strDBFeldname + ",''),104)," + Me.Suchbegriff.Length.ToString + ")) & 1)*" + Math.Pow(2, FoundInFieldIndex() - 1).ToString
                                Case evrovanSearchFeldVergleich.FängtAnMit : Return "SIGN(CHARINDEX('" + SuchbegriffLiteral() + "',LEFT(CONVERT(varchar(10),ISNULL(" + strDBFeldname + ",''),104)," + Me.Suchbegriff.Length.ToString + ")) & 1)*" + Math.Pow(2, FoundInFieldIndex() - 1).ToString
                                Case evrovanSearchFeldVergleich.Entspricht : Return ""
                            End Select
                        End If
                End Select
            End If
        End If
        Return ""
    End Function

    ''' <summary>
    ''' The overload with no target answers for any target field.
    ''' </summary>
    Public Function SQLString_WhereClause() As String
        Return SQLString_WhereClause("")
    End Function

    ''' <summary>
    ''' Returns a boolean predicate for this criterion, or "" when the target does not match the key
    ''' field, the mask gate fails, or no branch covers the type and comparison. This method has no
    ''' EnthältNicht branch, so that comparison always yields "". The Text type is not listed among
    ''' the string types, so Text columns also yield "".
    ''' </summary>
    Public Function SQLString_WhereClause(ByVal FürZielfeld As String) As String

        If Me.KeyFoundField = FürZielfeld Or FürZielfeld = "" Then
            If SuchBitMaske And FoundInFieldIndex() Then
                Select Case intTyp
                    Case SqlDbType.NVarChar, SqlDbType.VarChar
                        Select Case intSearchVergleichArt
                            Case evrovanSearchFeldVergleich.Kleiner : Return "ISNULL(" + strDBFeldname + ",'') < '" + SuchbegriffLiteral() + "'"
                            Case evrovanSearchFeldVergleich.KleinerGleich : Return "ISNULL(" + strDBFeldname + ",'') <= '" + SuchbegriffLiteral() + "'"
                            Case evrovanSearchFeldVergleich.Größer : Return "ISNULL(" + strDBFeldname + ",'') > '" + SuchbegriffLiteral() + "'"
                            Case evrovanSearchFeldVergleich.GrößerGleich : Return "ISNULL(" + strDBFeldname + ",'') >= '" + SuchbegriffLiteral() + "'"
                            ' LIKE patterns are built by wrapping the escaped term in % on the
                            ' side that may vary. Example: FängtAnMit with "Ab" becomes LIKE
                            ' 'Ab%'.
                            Case evrovanSearchFeldVergleich.Enthält : Return "ISNULL(" + strDBFeldname + ",'') LIKE '%" + SuchbegriffLiteral() + "%'"
                            Case evrovanSearchFeldVergleich.EndetMit : Return "ISNULL(" + strDBFeldname + ",'') LIKE '%" + SuchbegriffLiteral() + "'"
                            Case evrovanSearchFeldVergleich.FängtAnMit : Return "ISNULL(" + strDBFeldname + ",'') LIKE '" + SuchbegriffLiteral() + "%'"
                            Case evrovanSearchFeldVergleich.Entspricht : Return "ISNULL(" + strDBFeldname + ",'') = '" + SuchbegriffLiteral() + "'"
                        End Select
                    Case SqlDbType.BigInt, SqlDbType.Int, SqlDbType.SmallInt, SqlDbType.TinyInt
                        ' The term is inserted unquoted only after IsNumeric accepts it. A term
                        ' that fails the check produces no predicate.
                        If IsNumeric(Me.Suchbegriff) Then
                            Select Case intSearchVergleichArt
                                Case evrovanSearchFeldVergleich.Kleiner : Return "ISNULL(" + strDBFeldname + ",'') < '" + SuchbegriffLiteral() + "'"
                                Case evrovanSearchFeldVergleich.KleinerGleich : Return "ISNULL(" + strDBFeldname + ",0) <= " + Me.Suchbegriff
                                Case evrovanSearchFeldVergleich.Größer : Return "ISNULL(" + strDBFeldname + ",0) > " + Me.Suchbegriff
                                Case evrovanSearchFeldVergleich.GrößerGleich : Return "ISNULL(" + strDBFeldname + ",0) >= " + Me.Suchbegriff
                                Case evrovanSearchFeldVergleich.Enthält : Return "ISNULL(" + strDBFeldname + ",'') LIKE '%" + SuchbegriffLiteral() + "%'"
                                Case evrovanSearchFeldVergleich.EndetMit : Return "ISNULL(" + strDBFeldname + ",'') LIKE '%" + SuchbegriffLiteral() + "'"
                                Case evrovanSearchFeldVergleich.FängtAnMit : Return "ISNULL(" + strDBFeldname + ",'') LIKE '" + SuchbegriffLiteral() + "%'"
                                Case evrovanSearchFeldVergleich.Entspricht : Return "ISNULL(" + strDBFeldname + ",0)=" + Me.Suchbegriff
                            End Select
                        End If
                    Case SqlDbType.DateTime
                        ' CType performs the string-to-Date conversion explicitly. It is reached
                        ' only when IsDate has already accepted the term.
                        If IsDate(Me.Suchbegriff) Then
                            Select Case intSearchVergleichArt
                                Case evrovanSearchFeldVergleich.Kleiner : Return "ISNULL(" + strDBFeldname + ",0) < " + Me.KonvertDatumforSQL(CType(Me.Suchbegriff, Date))
                                Case evrovanSearchFeldVergleich.KleinerGleich : Return "ISNULL(" + strDBFeldname + ",'') <= " + Me.KonvertDatumforSQL(CType(Me.Suchbegriff, Date))
                                Case evrovanSearchFeldVergleich.Größer : Return "ISNULL(" + strDBFeldname + ",'') > " + Me.KonvertDatumforSQL(CType(Me.Suchbegriff, Date))
                                Case evrovanSearchFeldVergleich.GrößerGleich : Return "ISNULL(" + strDBFeldname + ",'') >= " + Me.KonvertDatumforSQL(CType(Me.Suchbegriff, Date))
                                ' Containment checks compare against the dd.mm.yyyy text of the
                                ' column (style 104), not against the stored date value.
                                Case evrovanSearchFeldVergleich.Enthält : Return "CONVERT(varchar(10),ISNULL(" + strDBFeldname + ",''),104) LIKE '%" + SuchbegriffLiteral() + "%'"
                                Case evrovanSearchFeldVergleich.EndetMit : Return "CONVERT(varchar(10),ISNULL(" + strDBFeldname + ",''),104) LIKE '%" + SuchbegriffLiteral() + "'"
                                Case evrovanSearchFeldVergleich.FängtAnMit : Return "CONVERT(varchar(10),ISNULL(" + strDBFeldname + ",''),104) LIKE '" + SuchbegriffLiteral() + "%'"
                                Case evrovanSearchFeldVergleich.Entspricht : Return "ISNULL(" + strDBFeldname + ",0) = " + Me.KonvertDatumforSQL(CType(Me.Suchbegriff, Date))
                            End Select
                        ElseIf IsNumeric(Me.Suchbegriff) Then
                            Select Case intSearchVergleichArt
                                Case evrovanSearchFeldVergleich.Kleiner : Return ""
                                Case evrovanSearchFeldVergleich.KleinerGleich : Return ""
                                Case evrovanSearchFeldVergleich.Größer : Return ""
                                Case evrovanSearchFeldVergleich.GrößerGleich : Return ""
                                Case evrovanSearchFeldVergleich.Enthält : Return "CONVERT(varchar(10),ISNULL(" + strDBFeldname + ",''),104) LIKE '%" + SuchbegriffLiteral() + "%'"
                                Case evrovanSearchFeldVergleich.EndetMit : Return "CONVERT(varchar(10),ISNULL(" + strDBFeldname + ",''),104) LIKE '%" + SuchbegriffLiteral() + "'"
                                Case evrovanSearchFeldVergleich.FängtAnMit : Return "CONVERT(varchar(10),ISNULL(" + strDBFeldname + ",''),104) LIKE '" + SuchbegriffLiteral() + "%'"
                                Case evrovanSearchFeldVergleich.Entspricht : Return ""
                            End Select
                        End If
                End Select
            End If
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Short form of the constructor. It uses Enthält, the mask 2147483647 (all 31 low bits set, so
    ''' any positive index passes the gate) and no save target.
    ''' </summary>
    Public Sub New(ByVal KeyFoundField As String, _
                    ByVal IndexKeyFoundField As Int32, _
                    ByVal SearchInField As String, _
                    ByVal SearchInFieldTyp As System.Data.SqlDbType, _
                    ByVal Suchbegriff As String)

        Me.New(KeyFoundField, IndexKeyFoundField, SearchInField, SearchInFieldTyp, evrovanSearchFeldVergleich.Enthält, 2147483647, Suchbegriff, "")
    End Sub

    Public Sub New(ByVal KeyFoundField As String, _
            ByVal IndexKeyFoundField As Int32, _
            ByVal SearchInField As String, _
            ByVal SearchInFieldTyp As System.Data.SqlDbType, _
            ByVal VergleichArt As evrovanSearchFeldVergleich, _
            ByVal SuchBitMaske As Int32, _
            ByVal Suchbegriff As String, _
            ByVal SaveInFieldFoundValue As String)

        ' All state is fixed here. SearchParent is not set by either constructor and has to be
        ' assigned separately if it is needed.
        Me.KeyFoundField = KeyFoundField
        Me.intIndex = IndexKeyFoundField
        Me.intTyp = SearchInFieldTyp
        Me.strDBFeldname = SearchInField
        Me.strDBFeldnameFound = SaveInFieldFoundValue
        Me.intSearchVergleichArt = VergleichArt
        Me.strSuchbegriff = Suchbegriff
        Me.SuchBitMaske = SuchBitMaske
    End Sub

    ''' <summary>
    ''' Names the field this criterion reports to. Both generators compare their FürZielFeld
    ''' argument against it.
    ''' </summary>
    Public Property KeyFoundField() As String
        Get
            Return strDBFeldnameGefunden
        End Get
        Set(ByVal Value As String)
            strDBFeldnameGefunden = Value
        End Set
    End Property

    ''' <summary>
    ''' Used both in the mask gate and as the exponent source for the found-bit value, so an
    ''' override changes both at once. CShort throws an OverflowException for indexes above 32767.
    ''' </summary>
    Public Overridable Function FoundInFieldIndex() As Short
        Return CShort(Me.intIndex)
    End Function

    ''' <summary>
    ''' Any set bit shared with the field index enables SQL output for this criterion. A result of 0
    ''' makes every generator return "".
    ''' </summary>
    Public Property SuchBitMaske() As Int32
        Get
            Return intSucheBitMuster
        End Get
        Set(ByVal Value As Int32)
            intSucheBitMuster = Value
        End Set
    End Property
End Class
