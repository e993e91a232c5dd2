' Loads print formats and standard texts for one country code from the
' <Herkunft>_StandardTexte_Details table and applies them when formatting quantities, currency,
' VAT rates and work values for printouts. LadeFormatierung, run from the constructor,
' SetAuftragNr or SetRegieNr, fills the format fields and a Collection cache keyed
' DRK_<number>_<LKZ>. The text properties read and write through that cache, so LadeFormatierung
' must run before any of them. Cache misses fall back to VorgabeStr and are stored in the cache,
' and SetText writes to both.
Option Compare Text

Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

Public Class clsDruckFormate
    Private objCol As Collection
    Private strLKZ As String
    Private strFormatMenge As String
    Private strFormatLohnMinuten As String
    Private strFormatArbeitswerte As String
    Private strFormatArbeitswerteEinzel As String
    Private strFormatArbeitswerteGesamt As String
    Private strFormatWährung As String
    Private strEndeBetragTextRechInklMWST As String
    Private strFormatMWSTProzent As String
    Private strFormatProzent As String


    Public Property MengeneinheitStundenlohn As String = "Std"
    Public Property MengeneinheitArbeitswert As String = "AW"

#Region "Formatierung von Strings"
    ''' <summary>
    ''' Builds the closing amount line by replacing the placeholders [MWSTSatz%], [MWSTBetrag],
    ''' [NettoBetrag], [BruttoBetrag] and [Druckwährung] in the template loaded under number 70;
    ''' with no template the result is empty. For net 100 and gross 119, [MWSTBetrag] becomes 19 in
    ''' the currency format.
    ''' </summary>
    Public Function FormatEndbetragText_RechInklMWST(NettoBetrag As Double, BruttoBetrag As Double, MWSTSatz As Double, Druckwährung As String, Optional StatusBlankett As Boolean = False) As String
        Dim strRueck As String = ""
        If strEndeBetragTextRechInklMWST <> "" Then
            strRueck = strEndeBetragTextRechInklMWST
            strRueck = Replace(strRueck, "[MWSTSatz%]", Me.FormatMWSTSatz(MWSTSatz))
            ' A blank form shows dots in place of the three amounts but still prints the rate and
            ' currency.
            If StatusBlankett = True Then
                strRueck = Replace(strRueck, "[MWSTBetrag]", ".......")
                strRueck = Replace(strRueck, "[NettoBetrag]", ".......")
                strRueck = Replace(strRueck, "[BruttoBetrag]", ".......")
            Else
                strRueck = Replace(strRueck, "[MWSTBetrag]", FormatWährung(BruttoBetrag - NettoBetrag))
                strRueck = Replace(strRueck, "[NettoBetrag]", FormatWährung(Str(NettoBetrag)))
                strRueck = Replace(strRueck, "[BruttoBetrag]", FormatWährung(Str(BruttoBetrag)))
            End If
            strRueck = Replace(strRueck, "[Druckwährung]", Druckwährung)
        End If
        Return strRueck
    End Function

    Public Function FormatMengeProzent(dblW As Double) As String
        Return GetFormatWert(dblW, strFormatProzent)
    End Function
    Public Function FormatMenge(strW As String) As String
        Return GetFormatWert(strW, strFormatMenge)
    End Function
    Public Function FormatLohnMinuten(strW As String) As String
        Return GetFormatWert(strW, strFormatLohnMinuten)
    End Function
    Public Function FormatMWSTSatz(dblW As Double) As String
        Return GetFormatWert(dblW, strFormatMWSTProzent)
    End Function
    Public Function Format_Arbeitswert(dbLW As Double) As String
        Return Format(dbLW, strFormatArbeitswerte)
    End Function
    Public Function Format_ArbeitswertEinzel(dbLW As Double) As String
        Return Format(strFormatArbeitswerteEinzel, Format(dbLW, strFormatArbeitswerte))
    End Function
    Public Function Format_ArbeitswertGesamt(dbLW As Double) As String
        Return Format(strFormatArbeitswerteGesamt, Format(dbLW, strFormatArbeitswerte))
    End Function
    ''' <summary>
    ''' Non-numeric input is returned unchanged instead of formatted.
    ''' </summary>
    Public Function FormatWährung(strW As String) As String
        Return GetFormatWert(strW, strFormatWährung)
    End Function
    Public Function FormatWährung(dblW As Double) As String
        Return GetFormatWert(dblW, strFormatWährung)
    End Function

#End Region

#Region "Properties der Standardtexte"
    ''' <summary>
    ''' Each standard text maps to a two-digit number; here 02 becomes the key DRK_02_&lt;LKZ&gt;.
    ''' </summary>
    Public Property TextAlternativ As String

        Get
            Return GetText("02")
        End Get
        Set(value As String)
            SetText("02", value)
        End Set
    End Property
    Public Property TextEventual As String
        Get
            Return GetText("03")
        End Get
        Set(value As String)
            SetText("03", value)
        End Set
    End Property
    Public Property TextOhneBerechnung As String
        Get
            Return GetText("04")
        End Get
        Set(value As String)
            SetText("04", value)
        End Set
    End Property
    Public Property Bez_BestellNr As String
        Get
            Return GetText("05")
        End Get
        Set(value As String)
            SetText("05", value)
        End Set
    End Property
    Public Property Bez_ArtikelNr As String
        Get
            Return GetText("06")
        End Get
        Set(value As String)
            SetText("06", value)
        End Set
    End Property
    Public Property Bez_RALDERELNr As String
        Get
            Return GetText("07")
        End Get
        Set(value As String)
            SetText("07", value)
        End Set
    End Property
    ''' <summary>
    ''' These four are filled only by LadeFormatierung from numbers 26, 85, 86 and 36 and are not
    ''' written back to the stored defaults.
    ''' </summary>
    Public Property Bez_GesamtHierarchiezusammenstellung As String
    Public Property PH_BN_Text_Netto As String
    Public Property PH_BN_Text_Brutto As String
    Public Property Blankett_InfoPreisAusgabe As String

#End Region

#Region "Text und Vorgaben allgemein"
    ''' <summary>
    ''' The default passed on is always empty, since GetDefaultValue returns the same value for
    ''' every key.
    ''' </summary>
    Private Function GetText(strKey As String) As String
        Try
            Return GetTextRaw(GetKey(strKey), GetDefaultValue(GetKey(strKey)))
        Catch ex As Exception

        End Try
        Return GetTextRaw(GetKey(strKey), GetDefaultValue(GetKey(strKey)))

    End Function
    Private Function GetTextRaw(strKey As String, DefaultWert As String) As String
        Dim strT As String
        ' A cached value is returned directly; otherwise the value is fetched from VorgabeStr once
        ' and cached, so later reads skip that lookup.
        If (objCol.Contains(strKey)) Then
            strT = objCol(strKey)
        Else
            strT = VorgabeStr.GetVorgabewert(strKey, DefaultWert)
            objCol.Add((strT), strKey)
        End If

        Return strT
    End Function
    Private Function SetText(strKey As String, Wert As String) As Boolean
        ' Collection.Add throws on an existing key, so an old entry is removed first; the value is
        ' then also persisted through VorgabeStr, and the result is always True.
        If objCol.Contains(GetKey(strKey)) Then
            objCol.Remove(GetKey(strKey))
        End If
        objCol.Add(Wert, GetKey(strKey))
        VorgabeStr.SaveVorgabewert(GetKey(strKey), Wert)
        Return True
    End Function
    ''' <summary>
    ''' Uses the country code from the last load, e.g. 02 with SDE gives DRK_02_SDE.
    ''' </summary>
    Private Function GetKey(strKey As String) As String
        Return "DRK_" & strKey & "_" & strLKZ
    End Function
    Private Function GetDefaultValue(Key As String) As String
        Return ""
    End Function

#End Region

    ''' <summary>
    ''' Laden eines Winkels mit den Formateinstellungen für die Druck
    ''' </summary>
    Public Sub SetAuftragNr(AuftragNr As String)
        ' Single quotes in the number are doubled to fit the SQL string literal.
        Dim ds As DataSet = SqlConnect.OpenDataset("Select DrucktexteLKZ FROM Auftrag WHERE AuftragNr='" & Replace(AuftragNr, "'", "''") & "'")
        Dim strLKZ As String
        ' An order with an empty country code, or one that is not found (after a message box),
        ' falls back to SDE.
        If ds.Tables(0).Rows.Count > 0 Then
            strLKZ = ds.Tables(0).Rows(0)("DrucktexteLKZ").ToString
            If strLKZ = "" Then strLKZ = "SDE"
        Else
            MsgBox("Auftrag '" & AuftragNr & "' nicht gefunden!")
            strLKZ = "SDE"
        End If

        LadeFormatierung("Auftrag", strLKZ)
    End Sub
    Public Sub SetRegieNr(VorgangNr As String)
        ' The number is not used; SetRegieNr always loads the Auftrag texts for SDE.
        LadeFormatierung("Auftrag", "SDE")
    End Sub

    Private Sub LadeFormatierung(Herkunft As String, LKZ As String)
        strLKZ = LKZ
        Dim ds As DataSet = SqlConnect.OpenDataset("SELECT Feldname,Wert FROM " & Herkunft & "_StandardTexte_Details WHERE Feldname like 'DRK_%_" & Replace(LKZ, "'", "''") & "'")
        ' A new cache replaces the old one, but format fields are not cleared, so a number missing
        ' for the new code keeps the value from an earlier load.
        objCol = New Collection
        Dim strNr As String
        For Each Row As DataRow In ds.Tables(0).Rows
            strNr = UtilString.CutBetweenChar(Row("Feldname"), "_", "_")
            ' The number cut from Feldname picks which format field or property gets the value;
            ' numbers not listed here reach the cache only.
            Select Case strNr
                Case "43" : strFormatLohnMinuten = Row("Wert")
                Case "29" : strFormatMenge = Row("Wert")
                Case "18" : strFormatWährung = Row("Wert")
                Case "70" : strEndeBetragTextRechInklMWST = Row("Wert")
                Case "83" : strFormatMWSTProzent = Row("Wert")
                Case "84" : strFormatProzent = Row("Wert")
                Case "85" : Me.PH_BN_Text_Netto = Row("Wert")
                Case "86" : Me.PH_BN_Text_Brutto = Row("Wert")
                Case "36" : Me.Blankett_InfoPreisAusgabe = Row("Wert")
                Case "26" : Me.Bez_GesamtHierarchiezusammenstellung = Row("Wert")
                Case "139" : strFormatArbeitswerte = Row("Wert")
                Case "137" : strFormatArbeitswerteEinzel = Row("Wert")
                Case "138" : strFormatArbeitswerteGesamt = Row("Wert")
                ' Without rows 140 and 141 the units keep their previous values, initially Std and
                ' AW.
                Case "140" : Me.MengeneinheitStundenlohn = Row("Wert")
                Case "141" : Me.MengeneinheitArbeitswert = Row("Wert")
            End Select

            ' Every row is cached under its rebuilt key; when two rows yield the same key, the
            ' first one wins.
            If Not objCol.Contains(GetKey(strNr)) Then objCol.Add(Row("Wert").ToString, GetKey(strNr))
        Next
        ds = Nothing

    End Sub
    Public Sub New(Herkunft As String, DKZ As String)
        LadeFormatierung(Herkunft, DKZ)

    End Sub

    Private Function GetFormatWert(strW As String, strFormat As String) As String
        'nicht ID 33,19,56
        If IsNumeric(strW) Then
            ' Val only accepts a period as decimal separator, so commas are replaced first: 12,5
            ' becomes 12.5 before formatting.
            Return Format(Val(Replace(strW, ",", ".")), strFormat)
        Else
            Return strW
        End If

    End Function
    Private Function GetFormatWert(dblW As Double, strFormat As String) As String
        Return Format(dblW, strFormat)
    End Function

End Class
