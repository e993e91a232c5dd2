' Provides a user control where the user picks a comparison kind in the ArtEingrenzung combo box,
' enters one or two values in VonWert and BisWert, and gets back a T-SQL WHERE fragment built from
' that input. Properties set in the designer store the comparison kinds to offer, the list data
' sources and member names, and the column name and type. The Load handler applies these in order:
' it binds the value lists, fills the comparison list and selects the default. At query time
' SQLString_WhereClause reads the selected kind through GetVergleichart and branches on the
' column's SqlDbType. It returns either a fragment ending in " AND " or an empty string, and the
' layout properties let a host form line up several of these controls by parent-relative
' positions.
Imports System.Windows.Forms
Imports Quatero.Basis.Datenbank
Imports System.Data
Imports Quatero.Basis.Forms
Public Class ctlVonBisEingrenzung

    ''' <summary>
    ''' Query strings for the two value lists. The Datenquelle setters pass them to
    ''' SqlConnect.GetData.
    ''' </summary>
    Private strDatenquelleVonWert As String
    Private strDatenquelleBisWert As String

    ''' <summary>
    ''' Column names bound as ValueMember of the two lists. They have to be set before the matching
    ''' Datenquelle setter runs, because that setter reads them.
    ''' </summary>
    Private strVonValueMember As String
    Private strBisValueMember As String

    ''' <summary>
    ''' Column names bound as DisplayMember of the two lists, with the same ordering rule as the
    ''' value members.
    ''' </summary>
    Private strVonDisplayMember As String
    Private strBisDisplayMember As String

    ''' <summary>
    ''' Flags for which comparison kinds to offer. They only take effect when Load passes them to
    ''' SetVergleicharten, so changing them after Load does not rebuild the list.
    ''' </summary>
    Private blnVergleichartVonBis As Boolean
    Private blnVergleichartEntspricht As Boolean
    Private blnVergleichartBeginntMit As Boolean
    Private blnVergleichartEndetMit As Boolean
    Private blnVergleichartEnthält As Boolean
    Private blnVergleichartEnthältNicht As Boolean
    Private blnVergleichartKleiner As Boolean
    Private blnVergleichartKleinerGleich As Boolean
    Private blnVergleichartGrößer As Boolean
    Private blnVergleichartGrößerGleich As Boolean

   
    ''' <summary>
    ''' Browsable(False) hides this from the designer property grid. The setter takes a
    ''' parent-relative X position, but the getter returns the control-relative one, so a value read
    ''' back differs from the one set by Me.Left.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
     Public Property Vergleichart_Left() As Integer
        Get
           Return ArtEingrenzung.Left
        End Get
        Set(ByVal value As Integer)
           ' Converts the parent-relative position to the control's own coordinates. Example:
           ' value 250 with Me.Left 100 places the combo at 150.
           ArtEingrenzung.Left = value - Me.Left
        End Set
    End Property

    ''' <summary>
    ''' Width only, with no re-placement. Set it before VonWert_Left, because that setter uses this
    ''' width to position the combo.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
   Public Property Vergleichart_Width() As Integer
        Get
            Return ArtEingrenzung.Width
        End Get
        Set(ByVal value As Integer)
            ArtEingrenzung.Width = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Property VonWert_Left() As Integer
        Get
            Return VonWert.Left
        End Get
        Set(ByVal value As Integer)
            ' Parent-relative position made control-relative, as in Vergleichart_Left.
            VonWert.Left = value - Me.Left
            ' Places the comparison combo directly left of VonWert with a 2 pixel gap. Example:
            ' value 300, Me.Left 100 and combo width 80 give VonWert.Left 200 and combo Left 118.
            ' This overrides any earlier Vergleichart_Left.
            ArtEingrenzung.Left = VonWert.Left - ArtEingrenzung.Width - 2
        End Set
    End Property
    ''' <summary>
    ''' Unlike the other layout properties, this one has no Browsable(False) and so appears in the
    ''' designer.
    ''' </summary>
    Public Property VonWert_Width() As Integer
        Get
            Return VonWert.Width
        End Get
        Set(ByVal value As Integer)
            VonWert.Width = value
        End Set
    End Property

    ''' <summary>
    ''' Parent-relative X position for BisWert. The getter returns the control-relative value.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Property BisWert_Left() As Integer
        Get
            Return BisWert.Left
        End Get
        Set(ByVal value As Integer)
            BisWert.Left = value - Me.Left
        End Set
    End Property
    <System.ComponentModel.Browsable(False)> _
    Public Property BisWert_Width() As Integer
        Get
            Return BisWert.Width
        End Get
        Set(ByVal value As Integer)
            BisWert.Width = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the combo text for a comparison kind, used when filling the list and when selecting
    ''' the default.
    ''' </summary>
    Private Function GetVergleichartText(ByVal VergleichArt As evrovanSearchFeldVergleich) As String
        ' Choose picks by 1-based position, so each enum member's numeric value must equal its
        ' position here for the right text to come back. A value below 1 or above nine yields
        ' Nothing. The texts must also match the Case labels in GetVergleichart, which compares by
        ' string.
        Return Choose(VergleichArt, "enthält", "entspricht", "beginnt mit", "endet mit", "enthält nicht", ">", "von bis", "<", "<=")
    End Function

    ''' <summary>
    ''' Kind preselected at Load through GetVergleichartText. It should be one that
    ''' SetVergleicharten actually adds to the list.
    ''' </summary>
    Private intDefaultVergleichArt As evrovanSearchFeldVergleich
    Public Property DefaultVergleichArt() As evrovanSearchFeldVergleich
        Get
            Return Me.intDefaultVergleichArt
        End Get
        Set(ByVal value As evrovanSearchFeldVergleich)
            Me.intDefaultVergleichArt = value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the comparison list from scratch. Items are added in a fixed order regardless of
    ''' argument order, and each true flag adds exactly one entry.
    ''' </summary>
    Public Sub SetVergleicharten(ByVal VonBis As Boolean, ByVal Entspricht As Boolean, ByVal BeginntMit As Boolean, ByVal EndetMit As Boolean, ByVal Enthält As Boolean, ByVal EnthältNicht As Boolean, ByVal Kleiner As Boolean, ByVal KleinerGleich As Boolean, ByVal Größer As Boolean, ByVal GrößerGleich As Boolean)

        Dim Value As String = ""
        ' Clearing first means a repeated call replaces the list instead of appending duplicates.
        ArtEingrenzung.Items.Clear()
        ' ---Vergleicharts
        If VonBis = True Then
            ' Added as a literal rather than through GetVergleichartText. It must stay identical
            ' to the "von bis" checks in GetVergleichart and the selection handler.
            ArtEingrenzung.Items.Add("von bis")
        End If
        If Entspricht = True Then
            Value = GetVergleichartText(evrovanSearchFeldVergleich.Entspricht)
            ArtEingrenzung.Items.Add(Value)
        End If
        If BeginntMit = True Then
            Value = GetVergleichartText(evrovanSearchFeldVergleich.FängtAnMit)
            ArtEingrenzung.Items.Add(Value)
        End If
        If EndetMit = True Then
            Value = GetVergleichartText(evrovanSearchFeldVergleich.EndetMit)
            ArtEingrenzung.Items.Add(Value)
        End If
        If Enthält = True Then
            Value = GetVergleichartText(evrovanSearchFeldVergleich.Enthält)
            ArtEingrenzung.Items.Add(Value)
        End If
        If EnthältNicht = True Then
            ArtEingrenzung.Items.Add(GetVergleichartText(evrovanSearchFeldVergleich.EnthältNicht))
        End If
        If Kleiner = True Then
            ArtEingrenzung.Items.Add(GetVergleichartText(evrovanSearchFeldVergleich.Kleiner))
        End If
        If KleinerGleich = True Then
            ArtEingrenzung.Items.Add(GetVergleichartText(evrovanSearchFeldVergleich.KleinerGleich))
        End If
        If Größer = True Then
            ArtEingrenzung.Items.Add(GetVergleichartText(evrovanSearchFeldVergleich.Größer))
        End If
        If GrößerGleich = True Then
            ArtEingrenzung.Items.Add(GetVergleichartText(evrovanSearchFeldVergleich.GrößerGleich))
        End If
        ' The combo is hidden when all ten flags are false.
        ArtEingrenzung.Visible = (ArtEingrenzung.Items.Count > 0)
    End Sub

    ''' <summary>
    ''' Stored flag only; it is read by the Load handler.
    ''' </summary>
    Public Property Vergleichart_VonBis() As Boolean
        Get
            Return blnVergleichartVonBis
        End Get
        Set(ByVal value As Boolean)
            blnVergleichartVonBis = value
        End Set
    End Property

    Public Property Vergleichart_Kleiner() As Boolean
        Get
            Return blnVergleichartKleiner
        End Get
        Set(ByVal value As Boolean)
            blnVergleichartKleiner = value
        End Set
    End Property
    Public Property Vergleichart_KleinerGleich() As Boolean
        Get
            Return blnVergleichartKleinerGleich
        End Get
        Set(ByVal value As Boolean)
            blnVergleichartKleinerGleich = value
        End Set
    End Property

    Public Property Vergleichart_Größer() As Boolean
        Get
            Return blnVergleichartGrößer
        End Get
        Set(ByVal value As Boolean)
            blnVergleichartGrößer = value
        End Set
    End Property
    Public Property Vergleichart_GrößerGleich() As Boolean
        Get
            Return blnVergleichartGrößerGleich
        End Get
        Set(ByVal value As Boolean)
            blnVergleichartGrößerGleich = value
        End Set
    End Property

    Public Property Vergleichart_Entspricht() As Boolean
        Get
            Return blnVergleichartEntspricht
        End Get
        Set(ByVal value As Boolean)
            blnVergleichartEntspricht = value
        End Set
    End Property

    Public Property Vergleichart_BeginntMit() As Boolean
        Get
            Return blnVergleichartBeginntMit
        End Get
        Set(ByVal value As Boolean)
            blnVergleichartBeginntMit = value
        End Set
    End Property

    Public Property Vergleichart_EndetMit() As Boolean
        Get
            Return blnVergleichartEndetMit
        End Get
        Set(ByVal value As Boolean)
            blnVergleichartEndetMit = value
        End Set
    End Property

    Public Property Vergleichart_Enthält() As Boolean
        Get
            Return blnVergleichartEnthält
        End Get
        Set(ByVal value As Boolean)
            blnVergleichartEnthält = value
        End Set
    End Property

    Public Property Vergleichart_EnthältNicht() As Boolean
        Get
            Return blnVergleichartEnthältNicht
        End Get
        Set(ByVal value As Boolean)
            blnVergleichartEnthältNicht = value
        End Set
    End Property

    ''' <summary>
    ''' Column expression inserted verbatim into every fragment that SQLString_WhereClause builds.
    ''' </summary>
    Private strDBFeldName As String
    Public Property DBFeldName() As String
        Get
            Return strDBFeldName
        End Get
        Set(ByVal value As String)
            strDBFeldName = value
        End Set
    End Property
    ''' <summary>
    ''' Selects the branch in SQLString_WhereClause. Types other than the listed char, text, integer
    ''' and datetime types make it return an empty string.
    ''' </summary>
    Private intTyp As System.Data.SqlDbType
    Public Property Datentyp() As System.Data.SqlDbType
        Get
            Return intTyp
        End Get
        Set(ByVal value As System.Data.SqlDbType)
            intTyp = value
        End Set
    End Property

    ''' <summary>
    ''' Shows or hides the from-value input. This does not affect SQLString_WhereClause, which still
    ''' reads VonWert.Text.
    ''' </summary>
    Public Property VonWertAuswahl() As Boolean
        Get
            Return VonWert.Visible
        End Get
        Set(ByVal value As Boolean)
            VonWert.Visible = value
        End Set
    End Property

    Public Property DisplayMemberVonWert() As String
        Get
            Return strVonDisplayMember
        End Get
        Set(ByVal value As String)
            strVonDisplayMember = value
        End Set
    End Property
    Public Property DisplayMemberBisWert() As String
        Get
            Return strBisDisplayMember
        End Get
        Set(ByVal value As String)
            strBisDisplayMember = value
        End Set
    End Property

    Public Property ValueMemberVonWert() As String
        Get
            Return strVonValueMember
        End Get
        Set(ByVal value As String)
            strVonValueMember = value
        End Set
    End Property
    Public Property ValueMemberBisWert() As String
        Get
            Return strBisValueMember
        End Get
        Set(ByVal value As String)
            strBisValueMember = value
        End Set
    End Property


    ''' <summary>
    ''' Setting a non-empty query at run time loads the list immediately. An empty value only stores
    ''' the string and leaves any existing binding in place.
    ''' </summary>
    Public Property DatenquelleVonWert() As String
        Get
            Return strDatenquelleVonWert
        End Get
        Set(ByVal value As String)
            strDatenquelleVonWert = value
            ' In the designer, DesignMode is True, so no database call is made there.
            If Me.DesignMode = False And value <> "" Then
                ' A ComboBox cannot be sorted while it has a DataSource, so Sorted is cleared
                ' before binding. Rows keep the order GetData returns.
                VonWert.Sorted = False
                ' GetData's DataTable becomes the list source. ValueMember and DisplayMember are
                ' applied afterwards, so their current field values must already be set.
                Dim DT As DataTable = SqlConnect.GetData(value)
                With VonWert
                    .DataSource = DT
                    .ValueMember = ValueMemberVonWert
                    .DisplayMember = DisplayMemberVonWert
                End With
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same loading rules as DatenquelleVonWert, for the upper-bound list.
    ''' </summary>
    Public Property DatenquelleBisWert() As String
        Get
            Return strDatenquelleBisWert
        End Get
        Set(ByVal value As String)
            strDatenquelleBisWert = value
            If Me.DesignMode = False And value <> "" Then
                BisWert.Sorted = False
                With BisWert
                    .DataSource = SqlConnect.GetData(value)
                    ' Reads the backing fields directly, which gives the same values as the
                    ' DisplayMember/ValueMember properties.
                    .ValueMember = strBisValueMember
                    .DisplayMember = strBisDisplayMember
                End With
            End If
        End Set
    End Property

    ''' <summary>
    ''' Visibility is also switched by ArtEingrenzung_SelectedIndexChanged, which overrides whatever
    ''' this property set once the selection changes.
    ''' </summary>
    Public Property BisWertAuswahl() As Boolean
        Get
            Return BisWert.Visible
        End Get
        Set(ByVal value As Boolean)
            BisWert.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Caption text of the control's label.
    ''' </summary>
    Public Property LabelEingrenzung() As String
        Get
            Return LabelWert.Text
        End Get
        Set(ByVal value As String)
            LabelWert.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Maps the combo text back to an enum value. "von bis" becomes GrößerGleich, which
    ''' SQLString_WhereClause treats as the range case. "&lt;", "&lt;=", "&gt;" and any unmatched
    ''' text hit no Case, so the function returns the enum type's default value.
    ''' </summary>
    Private Function GetVergleichart() As evrovanSearchFeldVergleich
        Select Case ArtEingrenzung.Text
            Case "von bis"
                Return evrovanSearchFeldVergleich.GrößerGleich
            Case "beginnt mit"
                Return evrovanSearchFeldVergleich.FängtAnMit
            Case "endet mit"
                Return evrovanSearchFeldVergleich.EndetMit
            Case "entspricht"
                Return evrovanSearchFeldVergleich.Entspricht
            Case "enthält"
                Return evrovanSearchFeldVergleich.Enthält
            Case "enthält nicht"
                Return evrovanSearchFeldVergleich.EnthältNicht
        End Select
    End Function
    ''' <summary>
    ''' Builds one condition for DBFeldName. Each non-empty result ends in " AND " so several
    ''' controls' fragments can be concatenated, and an empty string means this control adds no
    ''' condition. Text values have single quotes doubled so they stay within the SQL string
    ''' literal.
    ''' </summary>
    Public Function SQLString_WhereClause() As String
        Select Case intTyp
            ' ISNULL(...,'') turns NULL columns into an empty string before comparing. For
            ' example, an upper bound "M" alone also matches NULL rows, since '' <= 'M'.
            Case SqlDbType.VarChar, SqlDbType.NVarChar
                'Varchar-Werte
                Select Case GetVergleichart()
                    Case evrovanSearchFeldVergleich.GrößerGleich
                        'VON BIS
                        If VonWert.Text <> "" And BisWert.Text <> "" Then
                            ' Both bounds set gives an inclusive range. For example, "A" and "F"
                            ' produce ISNULL(col,'') BETWEEN 'A' AND 'F' AND. With only one bound
                            ' set, the next branches use >= or <=.
                            Return "ISNULL(" & strDBFeldName & ",'') BETWEEN '" & Replace(VonWert.Text, "'", "''") & "' AND '" & Replace(BisWert.Text, "'", "''") & "' AND "
                        ElseIf VonWert.Text <> "" Then
                            Return "ISNULL(" & strDBFeldName & ",'') >= '" & Replace(VonWert.Text, "'", "''") & "' AND "
                        ElseIf BisWert.Text <> "" Then
                            Return "ISNULL(" & strDBFeldName & ",'') <= '" & Replace(BisWert.Text, "'", "''") & "' AND "
                        End If
                    Case evrovanSearchFeldVergleich.Enthält
                        'ENTHÄLT
                        If VonWert.Text <> "" Then
                            ' LIKE with % on both sides matches the text anywhere. The LIKE
                            ' wildcards % and _ in the input are passed through unchanged.
                            Return "ISNULL(" & strDBFeldName & ",'') LIKE '%" & Replace(VonWert.Text, "'", "''") & "%' AND "
                        End If
                    Case evrovanSearchFeldVergleich.EndetMit
                        'ENDET MIT
                        If VonWert.Text <> "" Then
                            Return "ISNULL(" & strDBFeldName & ",'') LIKE '%" & Replace(VonWert.Text, "'", "''") & "' AND "
                        End If
                    Case evrovanSearchFeldVergleich.FängtAnMit
                        'BEGINNT MIT
                        If VonWert.Text <> "" Then
                            Return "ISNULL(" & strDBFeldName & ",'') LIKE '" & Replace(VonWert.Text, "'", "''") & "%' AND "
                        End If

                    Case evrovanSearchFeldVergleich.Entspricht
                        'GLEICH
                        If VonWert.Text <> "" Then
                            Return "ISNULL(" & strDBFeldName & ",'') = '" & Replace(VonWert.Text, "'", "''") & "' AND "
                        End If
                End Select
            ' Text columns cannot be compared with = or BETWEEN directly, so the range and
            ' equality cases cast them to VARCHAR first. The LIKE cases need no cast.
            Case SqlDbType.Text
                'Varchar-Werte
                Select Case GetVergleichart()
                    Case evrovanSearchFeldVergleich.GrößerGleich
                        'VON BIS
                        If VonWert.Text <> "" And BisWert.Text <> "" Then
                            ' The cast length is the escaped from-value length plus one. Example:
                            ' "O'Neil" escapes to "O''Neil" (7 characters), giving VARCHAR(8). The
                            ' upper bound is compared against the column truncated to that same
                            ' length.
                            Return "CAST(ISNULL(" & strDBFeldName & ",'')" & " as VARCHAR(" & 1 + Len(Replace(VonWert.Text, "'", "''")) & ")) BETWEEN '" & Replace(VonWert.Text, "'", "''") & "' AND '" & Replace(BisWert.Text, "'", "''") & "' AND "
                        ElseIf VonWert.Text <> "" Then
                            Return "CAST(ISNULL(" & strDBFeldName & ",'')" & " as VARCHAR(" & 1 + Len(Replace(VonWert.Text, "'", "''")) & ")) >= '" & Replace(VonWert.Text, "'", "''") & "' AND "
                        ElseIf BisWert.Text <> "" Then
                            Return "CAST(ISNULL(" & strDBFeldName & ",'')" & " as VARCHAR(" & 1 + Len(Replace(BisWert.Text, "'", "''")) & ")) <= '" & Replace(BisWert.Text, "'", "''") & "' AND "
                        End If
                    Case evrovanSearchFeldVergleich.Enthält
                        'ENTHÄLT
                        If VonWert.Text <> "" Then
                            Return "ISNULL(" & strDBFeldName & ",'') LIKE '%" & Replace(VonWert.Text, "'", "''") & "%' AND "
                        End If
                    Case evrovanSearchFeldVergleich.EndetMit
                        'ENDET MIT
                        If VonWert.Text <> "" Then
                            Return "ISNULL(" & strDBFeldName & ",'') LIKE '%" & Replace(VonWert.Text, "'", "''") & "' AND "
                        End If
                    Case evrovanSearchFeldVergleich.FängtAnMit
                        'BEGINNT MIT
                        If VonWert.Text <> "" Then
                            Return "ISNULL(" & strDBFeldName & ",'') LIKE '" & Replace(VonWert.Text, "'", "''") & "%' AND "
                        End If

                    Case evrovanSearchFeldVergleich.Entspricht
                        'Gleich
                        If VonWert.Text <> "" Then
                            ' Equality casts to the escaped value length plus one, so a column
                            ' value longer than that is truncated before the comparison.
                            Return "CAST(ISNULL(" & strDBFeldName & ",'')" & " as VARCHAR(" & 1 + Len(Replace(VonWert.Text, "'", "''")) & ")) = '" & Replace(VonWert.Text, "'", "''") & "' AND "
                        End If

                End Select

            ' Integer columns use unquoted numbers from KonvertZahlforSQL for range and equality.
            ' The LIKE cases compare the column against quoted text.
            Case SqlDbType.Int, SqlDbType.BigInt, SqlDbType.SmallInt, SqlDbType.TinyInt
                ' If neither box holds a number, every case returns nothing, so the text kinds
                ' also yield "" for input such as "abc".
                If IsNumeric(VonWert.Text) Or IsNumeric(BisWert.Text) Then
                    Select Case GetVergleichart()

                        Case evrovanSearchFeldVergleich.GrößerGleich
                            'VON BIS
                            If IsNumeric(VonWert.Text) And IsNumeric(BisWert.Text) Then
                                ' Example: 5 and 10 give ISNULL(col,0) BETWEEN 5 AND 10 AND. NULL
                                ' counts as 0, so it falls inside a range that includes 0.
                                Return "ISNULL(" & strDBFeldName & ",0) BETWEEN " & KonvertZahlforSQL(VonWert.Text) & " AND " & KonvertZahlforSQL(BisWert.Text) & " AND "
                            ElseIf IsNumeric(VonWert.Text) Then
                                Return "ISNULL(" & strDBFeldName & ",0) >= " & KonvertZahlforSQL(VonWert.Text) & " AND "
                            ElseIf IsNumeric(BisWert.Text) Then
                                Return "ISNULL(" & strDBFeldName & ",0) <= " & KonvertZahlforSQL(BisWert.Text) & " AND "
                            End If
                        ' This branch is reached only when one of the boxes passed the IsNumeric
                        ' check above.
                        Case evrovanSearchFeldVergleich.Enthält
                            'ENTHÄLT
                            If VonWert.Text <> "" Then
                                Return "ISNULL(" & strDBFeldName & ",'') LIKE '%" & Replace(VonWert.Text, "'", "''") & "%' AND "
                            End If
                        Case evrovanSearchFeldVergleich.EndetMit
                            'ENDET MIT
                            If VonWert.Text <> "" Then
                                Return "ISNULL(" & strDBFeldName & ",'') LIKE '%" & Replace(VonWert.Text, "'", "''") & "' AND "
                            End If
                        Case evrovanSearchFeldVergleich.FängtAnMit
                            'BEGINNT MIT
                            If VonWert.Text <> "" Then
                                Return "ISNULL(" & strDBFeldName & ",'') LIKE '" & Replace(VonWert.Text, "'", "''") & "%' AND "
                            End If
                        Case evrovanSearchFeldVergleich.Entspricht
                            'GLEICH
                            If IsNumeric(VonWert.Text) Then
                                Return "ISNULL(" & strDBFeldName & ",0)=" & KonvertZahlforSQL(VonWert.Text) & " AND "
                            End If
                    End Select
                End If
            ' Range and equality use KonvertDatumforSQL literals. The LIKE kinds compare against
            ' the column formatted with CONVERT style 104 (dd.mm.yyyy).
            Case SqlDbType.DateTime
                ' Requires at least one box to parse as a date. Otherwise the numeric fallback
                ' below handles partial input.
                If IsDate(VonWert.Text) Or IsDate(BisWert.Text) Then
                    Select Case GetVergleichart()
                        Case evrovanSearchFeldVergleich.GrößerGleich
                            'VON BIS
                            If IsDate(VonWert.Text) And IsDate(BisWert.Text) Then
                                ' Only boxes that pass IsDate are used, so one valid bound alone
                                ' gives a one-sided comparison.
                                Return "ISNULL(" & strDBFeldName & ",'') BETWEEN " & KonvertDatumforSQL(VonWert.Text) & " AND " & KonvertDatumforSQL(BisWert.Text) & " AND "
                            ElseIf IsDate(VonWert.Text) Then
                                Return "ISNULL(" & strDBFeldName & ",'') >= " & KonvertDatumforSQL(VonWert.Text) & " AND "
                            ElseIf IsDate(BisWert.Text) Then
                                Return "ISNULL(" & strDBFeldName & ",'') <= " & KonvertDatumforSQL(BisWert.Text) & " AND "
                            End If
                        Case evrovanSearchFeldVergleich.Enthält
                            'ENTHÄLT
                            If VonWert.Text <> "" Then
                                ' varchar(10) holds exactly the dd.mm.yyyy text, and the typed
                                ' value is matched inside it.
                                Return "CONVERT(varchar(10),ISNULL(" & strDBFeldName & ",''),104) LIKE '%" & Replace(VonWert.Text, "'", "''") & "%' AND "
                            End If
                        Case evrovanSearchFeldVergleich.EndetMit
                            'ENDET MIT
                            If VonWert.Text <> "" Then
                                Return "CONVERT(varchar(10),ISNULL(" & strDBFeldName & ",''),104) LIKE '%" & Replace(VonWert.Text, "'", "''") & "' AND "
                            End If
                        Case evrovanSearchFeldVergleich.FängtAnMit
                            'BEGINNT MIT
                            If VonWert.Text <> "" Then
                                Return "CONVERT(varchar(10),ISNULL(" & strDBFeldName & ",''),104) LIKE '" & Replace(VonWert.Text, "'", "''") & "%' AND "
                            End If
                        Case evrovanSearchFeldVergleich.Entspricht
                            'GLEICH
                            If VonWert.Text <> "" Then
                                ' Equality against the full date literal, with NULL replaced by 0
                                ' through ISNULL.
                                Return "ISNULL(" & strDBFeldName & ",0) = " & KonvertDatumforSQL(VonWert.Text) & " AND "
                            End If

                    End Select
                Else
                    ' Neither box is a date, but VonWert is numeric. A fragment such as "03" can
                    ' then be matched against the dd.mm.yyyy text, for example Enthält gives LIKE
                    ' '%03%'.
                    If IsNumeric(VonWert.Text) Then
                        Select Case GetVergleichart()
                            ' No statement here, so a numeric range on a date column falls through
                            ' to the empty result.
                            Case evrovanSearchFeldVergleich.GrößerGleich

                            Case evrovanSearchFeldVergleich.Enthält
                                'ENTHÄLT
                                If VonWert.Text <> "" Then
                                    Return "CONVERT(varchar(10),ISNULL(" & strDBFeldName & ",''),104) LIKE '%" & Replace(VonWert.Text, "'", "''") & "%' AND "
                                End If
                            Case evrovanSearchFeldVergleich.EndetMit
                                'ENDET MIT
                                If VonWert.Text <> "" Then
                                    Return "CONVERT(varchar(10),ISNULL(" & strDBFeldName & ",''),104) LIKE '%" & Replace(VonWert.Text, "'", "''") & "' AND "
                                End If
                            Case evrovanSearchFeldVergleich.FängtAnMit
                                'BEGINNT MIT
                                If VonWert.Text <> "" Then
                                    Return "CONVERT(varchar(10),ISNULL(" & strDBFeldName & ",''),104) LIKE '" & Replace(VonWert.Text, "'", "''") & "%' AND "
                                End If
                            ' Empty as well, giving no condition for equality with a non-date
                            ' number.
                            Case evrovanSearchFeldVergleich.Entspricht

                        End Select
                    End If
                End If
        End Select
        ' Reached whenever no branch returned, meaning no usable input, an unmapped comparison
        ' text or an unhandled data type.
        Return ""
    End Function

    ''' <summary>
    ''' CDec parses with the current culture and the output uses the invariant culture, so the
    ''' decimal separator becomes a dot. For example, "1,5" under a comma-decimal culture becomes
    ''' "1.5". Callers run IsNumeric first so the conversion does not fail.
    ''' </summary>
    Private Function KonvertZahlforSQL(ByVal Zahl As String) As String
        Return CDec(Zahl).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Callers pass the box text, which is converted to Date at the call. They check IsDate first.
    ''' Each call in this class omits FormatOption.
    ''' </summary>
    Private Function KonvertDatumforSQL(ByVal Datum As Date, Optional ByVal FormatOption As String = "") As String
        Select Case FormatOption
            Case "MSSQL"
                Return "{ ts '" & Format(Datum, "yyyy-mm-dd hh:nn:ss") & "'}"
            Case "ZEIT"
                Return Format(Datum, "\#hh:nn:ss\#")
            Case Else
                ' Case Else wraps the formatted date in # delimiters, using the month/day/year
                ' order of the pattern.
                Return Format(Datum, "\#m\/d\/yyyy hh:nn:ss\#")
        End Select

    End Function

    ''' <summary>
    ''' Runs once the control is sited at run time, which is when DesignMode is reliable and all
    ''' designer-set properties are present.
    ''' </summary>
    Private Sub ctlVonBisEingrenzung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Self-assignment re-runs the setters. During designer initialisation the data source may
        ' be set before its ValueMember/DisplayMember, or while loading is skipped, so binding is
        ' repeated here with the final values.
        DatenquelleVonWert = DatenquelleVonWert
        DatenquelleBisWert = DatenquelleBisWert
        ' Builds the comparison list from the stored flags. This must happen before the default
        ' text is set below.
        SetVergleicharten(Vergleichart_VonBis, Vergleichart_Entspricht, Vergleichart_BeginntMit, Vergleichart_EndetMit, Vergleichart_Enthält, Vergleichart_EnthältNicht, Vergleichart_Kleiner, Vergleichart_KleinerGleich, Vergleichart_Größer, Vergleichart_GrößerGleich)
        ' Selects the default by its display text. This only picks an entry if that kind was
        ' enabled in the flags above.
        ArtEingrenzung.Text = GetVergleichartText(DefaultVergleichArt)
    End Sub

    ''' <summary>
    ''' Shows the upper-bound box only for the range kind, since every other kind reads VonWert
    ''' alone.
    ''' </summary>
    Private Sub ArtEingrenzung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArtEingrenzung.SelectedIndexChanged

        ' Compares by display text, so it depends on the same "von bis" literal used when filling
        ' the list.
        If ArtEingrenzung.Text = "von bis" Then
            BisWert.Visible = True
        Else
            BisWert.Visible = False
        End If
    End Sub
End Class
