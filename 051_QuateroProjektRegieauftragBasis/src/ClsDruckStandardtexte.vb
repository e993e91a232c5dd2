' Option Compare Text makes every "=" and "<>" between strings in this file ignore case, so "los"
' counts as "Los". The class manages a set of print texts and format patterns stored under keys of
' the form "DRK_<number>_<LKZ>", for example "DRK_35_SDE". RegisterVorgabeTexte builds a registry
' (objColReg) of all entries with built-in defaults, menu labels, parent keys and sample
' parameters. Values are read once through GetCustomProperty into the cache objCol and written
' back through SetCustomProperty. The typed properties map fixed numbers to texts, and the
' Format_* members fill the texts' placeholders using String.Format, VB Format or Replace.
Option Compare Text
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports System.Globalization

''' <summary>
''' Inherits clsVorgaben, which also supplies GetCustomProperty and SetCustomProperty; this class
''' overrides Init and GetTabellenName from it.
''' </summary>
Public Class ClsDruckStandardtexte
    Inherits clsVorgaben


#Region "Member"
    ''' <summary>
    ''' Code appended to every storage key by GetKey, so each code has its own text set; the
    ''' parameterless constructor and Init set it to "SDE".
    ''' </summary>
    Private strLKZ As String
    ''' <summary>
    ''' Currency text that the caller sets; it is inserted into the Blankett surcharge texts, the
    ''' position surcharge texts and the invoice overview line.
    ''' </summary>
    Private strDruckwährung As String
    ''' <summary>
    ''' Cache of text values keyed by the full storage key; GetTextRaw fills it on first read and
    ''' SetText replaces entries, so each key reaches GetCustomProperty at most once per instance.
    ''' </summary>
    Private objCol As Collection


    ''' <summary>
    ''' Six level names (indices 0 to 5) set by SetHierarchiestufenBezeichnung and read by the
    ''' parameterized Bez_FehlendeHierarchiestufe; any other index throws.
    ''' </summary>
    Private strHStufenBez(5) As String
    ''' <summary>
    ''' Registry of all entries, each a Collection holding Key, Value, Desc, MenüBez, ParentKey,
    ''' BildNr and PH; it is keyed by the full storage key, rebuilt on each RegisterVorgabeTexte and
    ''' read by position through the Cur* methods.
    ''' </summary>
    Private objColReg As Collection
    ''' <summary>
    ''' One-based position in objColReg, matching the one-based indexing of Collection.
    ''' </summary>
    Private intCurVorgabe As Short
    ''' <summary>
    ''' One-based position inside the PH collection of the current entry; the key used is "P" plus
    ''' this number.
    ''' </summary>
    Private intCurParameterVorgabe As Short
    ''' <summary>
    ''' Largest UBound of any Parameter array passed to RegisterFormat; it only grows and is not
    ''' reset when the registry is rebuilt.
    ''' </summary>
    Private intMaxAnzahlParameter As Short
    ''' <summary>
    ''' Lookup for delivery/assembly texts by key; it is created with a connection from SqlConnect
    ''' in both the constructor and Init.
    ''' </summary>
    Private objWeitereLieferMontierenText As clsWeitereLieferMontierenText

    ''' <summary>
    ''' Private de-DE culture that NumberFormatInfo can alter; Format_Pos_ZuAbschlagText formats
    ''' prices with it, so its separators decide how those prices look.
    ''' </summary>
    Private objUseCI As New CultureInfo("de-DE")
    ''' <summary>
    ''' Stays Nothing until NumberFormatInfo is called; after that it refers to the number format of
    ''' objUseCI.
    ''' </summary>
    Private objUseNFI As NumberFormatInfo

    ''' <summary>
    ''' Removes every detail row whose Feldname ends in an underscore followed by LKZ, then the
    ''' header row with that ID. Quotes are doubled so the code fits inside the SQL literal, and
    ''' "[_]" makes the underscore literal instead of the LIKE single-character wildcard. Any
    ''' exception is swallowed: if the detail delete fails, the header delete is skipped, and the
    ''' caller gets no signal either way.
    ''' </summary>
    Public Shared Sub DeleteTexte(ByVal objCon As SqlConnection, ByVal LKZ As String)
        Dim objCom As New SqlCommand
        objCom.Connection = objCon
        objCom.CommandType = CommandType.Text
        Try
            LKZ = LKZ.Replace("'", "''")
            objCom.CommandText = "DELETE FROM Auftrag_Standardtexte_Details WHERE Feldname LIKE '%[_]" & LKZ & "'"
            objCom.ExecuteNonQuery()
            objCom.CommandText = "DELETE FROM Auftrag_Standardtexte WHERE ID='" & LKZ & "'"
            objCom.ExecuteNonQuery()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Creates a new set ZielLKZ named ZielBez by inserting a header row and copying every detail
    ''' row of QuellLKZ with the code suffix exchanged.
    ''' </summary>
    Public Shared Sub CopyTexte(ByVal objCon As SqlConnection, ByVal QuellLKZ As String, ByVal ZielLKZ As String, ByVal ZielBez As String)
        Dim objCom As New SqlCommand
        objCom.Connection = objCon
        objCom.CommandType = CommandType.Text

        'QuellVorlage auslesen
        Dim objDS As New ClsDruckStandardtexte()
        ' Assigning LKZ runs RegisterVorgabeTexte for the source code, which reads each numbered
        ' text through GetCustomProperty with its default; the helper object is dropped right
        ' after.
        objDS.LKZ = QuellLKZ
        objDS.MoveFirst()
        objDS = Nothing
        Try
            ' The length is taken before quotes are doubled, so SUBSTRING removes exactly the
            ' stored suffix; doubling turns a three-character code such as O'X into four
            ' characters.
            Dim lngQuell As Integer = QuellLKZ.Length
            QuellLKZ = QuellLKZ.Replace("'", "''")
            ZielLKZ = ZielLKZ.Replace("'", "''")
            ZielBez = ZielBez.Replace("'", "''")
            objCom.CommandText = "INSERT INTO Auftrag_Standardtexte(ID,Bezeichnung) " & "VALUES('" & ZielLKZ & "','" & ZielBez & "')"
            objCom.ExecuteNonQuery()

            ' Example: source "SDE", target "AT". "DRK_35_SDE" (length 10) keeps its first 10-3 =
            ' 7 characters "DRK_35_" and becomes "DRK_35_AT"; Wert is copied unchanged. The header
            ' insert runs first, so if it fails the details are not copied, and all exceptions are
            ' swallowed.
            objCom.CommandText = "INSERT INTO Auftrag_Standardtexte_Details(Feldname,Wert) " &
                                 "SELECT SUBSTRING(Feldname,1,LEN(Feldname)-" & lngQuell & ")+'" & ZielLKZ & "' AS F, Wert " &
                                 "FROM Auftrag_Standardtexte_Details " &
                                 "WHERE Feldname LIKE '%[_]" & QuellLKZ & "'"
            objCom.ExecuteNonQuery()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A CultureInfo created with New is writable, and NumberFormat returns its own instance, so
    ''' these assignments change objUseCI itself. For example, after ("'", ".") the "{0:N}" prices
    ''' show 1'234.50 instead of 1.234,50.
    ''' </summary>
    Public Sub NumberFormatInfo(ByVal TausenderTrennzeichen As String, ByVal DezimalTrennzeichen As String)
        objUseNFI = objUseCI.NumberFormat
        objUseNFI.NumberDecimalSeparator = DezimalTrennzeichen
        objUseNFI.NumberGroupSeparator = TausenderTrennzeichen
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Plain stored value with no registry entry; it is not saved through SetCustomProperty.
    ''' </summary>
    Public Property Druckwährung() As String
        Get
            Return strDruckwährung
        End Get
        Set(ByVal Value As String)
            strDruckwährung = Value
        End Set
    End Property

    ''' <summary>
    ''' Names the same detail table that RegisterVorgabeTexte and the shared copy/delete methods
    ''' work on.
    ''' </summary>
    Friend Overrides Function GetTabellenName() As String
        Return "Auftrag_StandardTexte_Details"
    End Function

    ''' <summary>
    ''' After key 32 is registered with six sample values, this is at least 5.
    ''' </summary>
    Public ReadOnly Property MaxAnzahlParameter() As Short
        Get
            Return intMaxAnzahlParameter
        End Get
    End Property

#End Region
#Region "Methoden"
    ''' <summary>
    ''' Stufe must be 0 to 5; the stored name later selects the "s" or "r" suffix in
    ''' Bez_FehlendeHierarchiestufe.
    ''' </summary>
    Public Sub SetHierarchiestufenBezeichnung(ByVal Stufe As Short, ByVal Bezeichnung As String)
        strHStufenBez(Stufe) = Bezeichnung
    End Sub

    ''' <summary>
    ''' With a non-blank key and a status other than 30, the text comes only from
    ''' objWeitereLieferMontierenText; if that lookup reports no match, the result is empty and the
    ''' standard texts are not used. A blank key or status 30 goes to the three-argument overload
    ''' instead.
    ''' </summary>
    Public Function GetLieferMontierenText(ByVal LieferMontierenKey As String, ByVal AuftragStatus As System.Int32, ByVal MaterialVorhanden As Boolean, ByVal LohnVorhanden As Boolean) As String
        Dim strRT As String = ""
        Dim strMonly, strLieferOnly As String
        Dim strMontieren As String

        strMonly = ""
        strLieferOnly = ""
        strMontieren = ""
        ' Trim makes a key of only spaces count as blank; And evaluates both sides.
        If Trim(LieferMontierenKey) <> "" And AuftragStatus <> 30 Then
            ' The three empty strings are handed to the lookup and read again after it reports
            ' success.
            If objWeitereLieferMontierenText.GetLieferMontierenText(LieferMontierenKey, AuftragStatus, strMontieren, strMonly, strLieferOnly) Then
                'gefunden
                If MaterialVorhanden And LohnVorhanden Then
                    strRT = strMontieren
                ElseIf MaterialVorhanden Then
                    strRT = strMonly
                ElseIf LohnVorhanden Then
                    strRT = strLieferOnly
                Else
                    strRT = ""
                End If
                Return strRT
            Else
                Return ""
            End If
        Else
            Return GetLieferMontierenText(AuftragStatus, MaterialVorhanden, LohnVorhanden)
        End If
    End Function

    ''' <summary>
    ''' A matrix of which parts are present and the status. Statuses 50, 60 and 70 give past-tense
    ''' texts (keys 24, 21, 22); 10, 20 and 40 give present-tense texts (23, 19, 20); every other
    ''' status gives an empty string. Example: both parts with status 20 gives key 23, default
    ''' "liefern und montieren". Material only with status 60 gives key 21, default "geliefert".
    ''' </summary>
    Public Function GetLieferMontierenText(ByVal AuftragStatus As System.Int32, ByVal MaterialVorhanden As Boolean, ByVal LohnVorhanden As Boolean) As String
        Dim strRT As String

        If MaterialVorhanden And LohnVorhanden Then
            'beides vorhanden
            Select Case AuftragStatus
                Case 50, 60, 70
                    'gelider/abger.
                    strRT = Bez_GeliefertMontiert
                Case 10, 20, 40
                    'lieferer/montur,teiler
                    strRT = Bez_LiefernMontieren
                Case 30, 80
                    'nicht anbieten,
                    'abgelehnt, Angebot
                    strRT = ""
                Case Else
                    strRT = ""
            End Select
        ElseIf MaterialVorhanden Then
            'material vorhanden aber kein Lohn
            Select Case AuftragStatus
                Case 50, 60, 70
                    'gelider/abger.
                    strRT = Bez_NurGeliefert
                Case 10, 20, 40
                    'lieferer/montur,teiler
                    strRT = Bez_NurLiefern
                Case 30, 80
                    'nicht anbieten,
                    'abgelehnt, Angebot
                    strRT = ""
                Case Else
                    strRT = ""
            End Select
        ElseIf LohnVorhanden Then
            'Lohn vorhanden aber kein Material
            Select Case AuftragStatus
                Case 50, 60, 70
                    'gelider/abger.
                    strRT = Bez_NurMontiert
                Case 10, 20, 40
                    'lieferer/montur,teiler
                    strRT = Bez_NurMontieren
                Case 30, 80
                    'nicht anbieten,
                    'abgelehnt, Angebot
                    strRT = ""
                Case Else
                    strRT = ""
            End Select
        Else
            strRT = ""
        End If

        Return strRT
    End Function

    ''' <summary>
    ''' Setting the code rebuilds the registry for it. Entries already in objCol stay, but because
    ''' their keys include the code, values of different codes never mix.
    ''' </summary>
    Public Property LKZ() As String
        Get
            Return strLKZ
        End Get
        Set(ByVal Value As String)
            strLKZ = Value
            RegisterVorgabeTexte()
        End Set
    End Property

    ''' <summary>
    ''' Each text property maps to one fixed number. The getter reads through the cache with the
    ''' registered default, and the setter updates the cache and the store. Blankett prices (keys 35
    ''' and 36) default to a dotted line.
    ''' </summary>
    Public Property EP_Blankett() As String
        Get
            Return GetText("35")
        End Get
        Set(ByVal Wert As String)
            SetText("35", Wert)
        End Set
    End Property

    Public Property GP_Blankett() As String
        Get
            Return GetText("36")
        End Get
        Set(ByVal Wert As String)
            SetText("36", Wert)
        End Set
    End Property

    ''' <summary>
    ''' Delivery-note price texts, keys 56 and 57, default to a dotted line.
    ''' </summary>
    Public Property EP_Lieferschein() As String
        Get
            Return GetText("56")
        End Get
        Set(ByVal Wert As String)
            SetText("56", Wert)
        End Set
    End Property

    Public Property GP_Lieferschein() As String
        Get
            Return GetText("57")
        End Get
        Set(ByVal Wert As String)
            SetText("57", Wert)
        End Set
    End Property

    ''' <summary>
    ''' Material-list price texts, keys 40 and 41, default to a dotted line.
    ''' </summary>
    Public Property EP_Materialbedarf() As String
        Get
            Return GetText("40")
        End Get
        Set(ByVal Wert As String)
            SetText("40", Wert)
        End Set
    End Property

    Public Property GP_Materialbedarf() As String
        Get
            Return GetText("41")
        End Get
        Set(ByVal Wert As String)
            SetText("41", Wert)
        End Set
    End Property

    ''' <summary>
    ''' Keys 13 to 16 default to patterns containing [TextBestellNummer] and [TextArtikelNummer];
    ''' this class returns them with the placeholders unreplaced.
    ''' </summary>
    Public Property Format_BestellNrAusgabe() As String
        Get
            Return GetText("15")
        End Get
        Set(ByVal Wert As String)
            SetText("15", Wert)
        End Set
    End Property

    Public Property Format_ArtikelNrAusgabe() As String
        Get
            Return GetText("16")
        End Get
        Set(ByVal Wert As String)
            SetText("16", Wert)
        End Set
    End Property

    Public Property Format_BestellNrArtikelNrAusgabe() As String
        Get
            Return GetText("13")
        End Get
        Set(ByVal Wert As String)
            SetText("13", Wert)
        End Set
    End Property

    Public Property Format_ArtikelNrBestellNrAusgabe() As String
        Get
            Return GetText("14")
        End Get
        Set(ByVal Wert As String)
            SetText("14", Wert)
        End Set
    End Property

    ''' <summary>
    ''' Pattern for VB Format, default "0.0 %".
    ''' </summary>
    Public Property Format_MWSTSatz() As String
        Get
            Return GetText("83")
        End Get
        Set(ByVal Value As String)
            SetText("83", Value)
        End Set
    End Property

    ''' <summary>
    ''' VB Format scales by 100 when the pattern holds "%", so 0.19 gives "19.0 %" with the current
    ''' culture's decimal separator; the rate must therefore be passed as a fraction.
    ''' </summary>
    ReadOnly Property Format_MWSTSatz(Satz As Double) As String
        Get
            Return Format(Satz, Format_MWSTSatz)
        End Get
    End Property

    ''' <summary>
    ''' Pattern, default "#,##0.00"; TextAktRechnungABÜbersicht uses it for both amounts.
    ''' </summary>
    Public Property Format_Währungsbetrag() As String
        Get
            Return GetText("18")
        End Get
        Set(ByVal Wert As String)
            SetText("18", Wert)
        End Set
    End Property

    ''' <summary>
    ''' The result does not depend on key 18: general number format with "." as decimal separator
    ''' and no grouping, so 1234.5 gives "1234.5". A fresh culture is built on every call, so
    ''' NumberFormatInfo has no effect here.
    ''' </summary>
    ReadOnly Property Format_Währungsbetrag(ByVal dblW As Double) As String
        Get
            Dim ci As CultureInfo = New CultureInfo("de-DE")
            Dim ni As NumberFormatInfo = ci.NumberFormat
            ni.NumberDecimalSeparator = "."
            ni.NumberGroupSeparator = ""
            Return String.Format(ci, "{0}", dblW)
        End Get
    End Property

    ''' <summary>
    ''' "{0:N}" uses UseCI's separators and decimal count; with unchanged de-DE, 1234.5 gives
    ''' "1.234,50". Passing Nothing falls back to the overload above, which gives "1234.5".
    ''' </summary>
    ReadOnly Property Format_Währungsbetrag(ByVal dblW As Double, ByVal UseCI As CultureInfo) As String
        Get
            If Not IsNothing(UseCI) Then
                Return String.Format(UseCI, "{0:N}", New Object() {dblW})
            Else
                Return Format_Währungsbetrag(dblW)
            End If
        End Get
    End Property

    ''' <summary>
    ''' The getter fills key 126 with {0}=LSNr and {1}=the date from FormatDatum; with defaults,
    ''' LSNr "LS1" gives "Geliefert mit Lieferschein Nr. LS1 am " followed by the date. The setter
    ''' stores the pattern and ignores both arguments.
    ''' </summary>
    Property Format_PositionMitLieferscheinGliefertText(ByVal LSNr As System.String, ByVal LSDatum As DateTime) As String
        Get
            Dim D As String = FormatDatum(LSDatum)
            Return String.Format(GetText("126"), LSNr, D)
        End Get
        Set(ByVal Value As String)
            SetText("126", Value)
        End Set
    End Property

    ''' <summary>
    ''' Key 127, default "Ohne Lieferschein geliefert", printed when a position has no delivery
    ''' note.
    ''' </summary>
    Public Property PositionOhneLieferscheinGliefertText() As String
        Get
            Return GetText("127")
        End Get
        Set(ByVal Wert As String)
            SetText("127", Wert)
        End Set
    End Property


    ''' <summary>
    ''' Pattern for labour minutes, default "#,#0.0".
    ''' </summary>
    Public Property Format_Lohnminuten() As String
        Get
            Return GetText("43")
        End Get
        Set(ByVal Wert As String)
            SetText("43", Wert)
        End Set
    End Property

    ''' <summary>
    ''' With the default pattern, 80 gives "80.0" (current culture separator); the setter discards
    ''' its value.
    ''' </summary>
    Property Format_Lohnminuten(ByVal dbLW As Double) As String
        Get
            Return Format(dbLW, Format_Lohnminuten)
        End Get
        Set(ByVal Value As String)
        End Set
    End Property


    ''' <summary>
    ''' Pattern, default "0.00 %".
    ''' </summary>
    Public Property Format_MengeAlsProzent() As String
        Get
            Return GetText("84")
        End Get
        Set(ByVal Wert As String)
            SetText("84", Wert)
        End Set
    End Property

    ''' <summary>
    ''' VB Format multiplies by 100 for "%", so 0.1 gives "10.00 %".
    ''' </summary>
    ReadOnly Property Format_MengeAlsProzent(ByVal dblW As Double) As String
        Get
            Return Format(dblW, Format_MengeAlsProzent)
        End Get
    End Property

    ''' <summary>
    ''' Pattern for quantities, default "#,##0.00#".
    ''' </summary>
    Public Property Format_Menge() As String
        Get
            Return GetText("29")
        End Get
        Set(ByVal Wert As String)
            SetText("29", Wert)
        End Set
    End Property

    ''' <summary>
    ''' Does not use the key 29 pattern: 2.5 gives "2.5" and 1000 gives "1000", with "." as decimal
    ''' separator and no grouping.
    ''' </summary>
    ReadOnly Property Format_Menge(ByVal dblW As Double) As String
        Get
            Dim ci As CultureInfo = New CultureInfo("de-DE")
            Dim ni As NumberFormatInfo = ci.NumberFormat
            ni.NumberDecimalSeparator = "."
            ni.NumberGroupSeparator = ""
            Return String.Format(ci, "{0}", dblW)
        End Get
    End Property

    ''' <summary>
    ''' Key 33, whose default begins with the custom property Auftr_AbschlagBez.
    ''' </summary>
    Public Property Format_AbschlagText() As String
        Get
            Return GetText("33")
        End Get
        Set(ByVal Wert As String)
            SetText("33", Wert)
        End Set
    End Property

    ''' <summary>
    ''' Counts trailing "0" characters of the key 39 pattern as decimal places. Default "#,##0.00":
    ''' scanning from the end stops at "." in position 6, giving 8-6 = 2. An empty pattern gives 0,
    ''' and a pattern made only of zeros, such as "000", gives 3.
    ''' </summary>
    ReadOnly Property AnzahlNachkomma_ProzZuAbschlag() As Short
        Get
            Dim Temp As String
            Dim l, n As Short
            Temp = RTrim(Format_Pos_ProzentZuAbschlag)
            l = Len(Temp)

            n = l
            Do While n > 0
                If Mid(Temp, n, 1) <> "0" Then Exit Do
                n = n - 1
            Loop

            Return (Len(Temp) - n)
        End Get
    End Property

    ''' <summary>
    ''' Pattern for the percentage of a surcharge or discount, default "#,##0.00".
    ''' </summary>
    Public Property Format_Pos_ProzentZuAbschlag() As String
        Get
            Return GetText("39")
        End Get
        Set(ByVal Wert As String)
            SetText("39", Wert)
        End Set
    End Property

    ''' <summary>
    ''' Positive values use the surcharge text (key 82); zero and negative values use the discount
    ''' text (key 81). The currency fills {0}.
    ''' </summary>
    ReadOnly Property Format_Pos_ZuAbschlagText_Blankett(ByVal ZuAbschlag As Double) As String
        Get
            If ZuAbschlag > 0 Then
                Return String.Format(Format_Pos_ZuschlagText_Blankett, Druckwährung)
            Else
                Return String.Format(Format_Pos_AbschlagText_Blankett, Druckwährung)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Blankett discount text, default "..........% Abschlag = .............{0}".
    ''' </summary>
    Public Property Format_Pos_AbschlagText_Blankett() As String
        Get
            Return GetText("81")
        End Get
        Set(ByVal Wert As String)
            SetText("81", Wert)
        End Set
    End Property

    Public Property Format_Pos_ZuschlagText_Blankett() As String
        Get
            Return GetText("82")
        End Get
        Set(ByVal Wert As String)
            SetText("82", Wert)
        End Set
    End Property


    ''' <summary>
    ''' VB Format with key 39, so 10 gives "10.00" (current culture separator); the setter discards
    ''' its value.
    ''' </summary>
    Property Format_Pos_ProzentZuAbschlag(ByVal ZuAbschlag As Double) As String
        Get
            Return Format(ZuAbschlag, Format_Pos_ProzentZuAbschlag)
        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    ''' <summary>
    ''' Discount text per position; {0} to {3} are filled by Format_Pos_ZuAbschlagText.
    ''' </summary>
    Public Property Format_Pos_AbschlagText() As String
        Get
            Return GetText("37")
        End Get
        Set(ByVal Wert As String)
            SetText("37", Wert)
        End Set
    End Property


    ''' <summary>
    ''' A positive ZuAbschlag uses key 38; otherwise key 37, with the sign flipped so the percentage
    ''' prints positive. {0}=EP and {2}=EP_VK come from objUseCI with "{0:N}", {1} from key 39, and
    ''' {3}=Druckwährung. Example with unchanged objUseCI and "€": EP 10, ZuAbschlag -10, EP_VK 9
    ''' gives "10,00€ - 10.00% Abschlag = 9,00€", where the percentage separator follows the current
    ''' culture. The setter discards its value.
    ''' </summary>
    Property Format_Pos_ZuAbschlagText(ByVal EP As Double, ByVal ZuAbschlag As Double, ByVal EP_VK As Double) As String
        Get
            If ZuAbschlag > 0 Then
                'Zuschlagstext
                Return String.Format(Format_Pos_ZuschlagText, Format_Währungsbetrag(EP, objUseCI), Format_Pos_ProzentZuAbschlag(ZuAbschlag), Format_Währungsbetrag(EP_VK, objUseCI), Druckwährung)
            Else
                'Abschlagstext
                Return String.Format(Format_Pos_AbschlagText, Format_Währungsbetrag(EP, objUseCI), Format_Pos_ProzentZuAbschlag(-1 * ZuAbschlag), Format_Währungsbetrag(EP_VK, objUseCI), Druckwährung)
            End If
        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    ''' <summary>
    ''' Surcharge text per position, default "{0}{3} + {1}% Zuschlag = {2}{3}".
    ''' </summary>
    Public Property Format_Pos_ZuschlagText() As String
        Get
            Return GetText("38")
        End Get
        Set(ByVal Wert As String)
            SetText("38", Wert)
        End Set
    End Property

    ''' <summary>
    ''' Key 30, whose default begins with the custom property Auftr_ZuschlagBez.
    ''' </summary>
    Public Property Format_ZuschlagText() As String
        Get
            Return GetText("30")
        End Get
        Set(ByVal Wert As String)
            SetText("30", Wert)
        End Set
    End Property

    ''' <summary>
    ''' Faktor &gt; 0 uses key 30; zero or negative uses key 33. The arguments fill {0}=VonOZ,
    ''' {1}=BisOZ, {2}=the currency parameter (which hides the Druckwährung property), {3}=VonLfdNr
    ''' and {4}=BisLfdNr. The setter discards its value.
    ''' </summary>
    Property Format_ZuschlagText(ByVal Faktor As Double, ByVal VonOZ As String, ByVal BisOZ As String, ByVal VonLfdNr As String, ByVal BisLfdNr As String, ByVal Druckwährung As String) As String
        Get
            Dim strVorlage As String
            If Faktor > 0 Then
                strVorlage = Format_ZuschlagText
            Else
                strVorlage = Format_AbschlagText
            End If
            Return String.Format(strVorlage, VonOZ, BisOZ, Druckwährung, VonLfdNr, BisLfdNr)
        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    ''' <summary>
    ''' The setter is empty, so key 32 cannot be changed through this property.
    ''' </summary>
    Public Property Format_Zwischensumme() As String
        Get
            Return GetText("32")
        End Get
        Set(ByVal Wert As String)
        End Set
    End Property

    ''' <summary>
    ''' Keys 58 to 60 supply {5} of the subtotal text; key 60 defaults to an empty string.
    ''' </summary>
    Public ReadOnly Property Zwischensumme_NurMaterial() As String
        Get
            Return GetText("58")
        End Get
    End Property

    Public ReadOnly Property Zwischensumme_NurLohn() As String
        Get
            Return GetText("59")
        End Get
    End Property

    Public ReadOnly Property Zwischensumme_MaterialUndLohn() As String
        Get
            Return GetText("60")
        End Get
    End Property

    ''' <summary>
    ''' Both flags select key 60, labour only selects key 59, and any other case, including neither
    ''' flag, selects key 58. With defaults, ("1.10", "1.90", "", "", "€", False, True) gives
    ''' "Zwischensumme Lohn von 1.10 bis 1.90 auf €".
    ''' </summary>
    ReadOnly Property Format_Zwischensumme(ByVal VonOZ As String, ByVal BisOZ As String, ByVal VonLfdNr As String, ByVal BisLfdNr As String, ByVal Druckwährung As String, ByVal SummeÜberMaterial As Boolean, ByVal SummeÜberLohn As Boolean) As String
        Get
            If SummeÜberLohn AndAlso SummeÜberMaterial Then
                Return String.Format(Format_Zwischensumme, VonOZ, BisOZ, Druckwährung, VonLfdNr, BisLfdNr, Zwischensumme_MaterialUndLohn)
            ElseIf SummeÜberLohn Then
                Return String.Format(Format_Zwischensumme, VonOZ, BisOZ, Druckwährung, VonLfdNr, BisLfdNr, Zwischensumme_NurLohn)
            Else
                Return String.Format(Format_Zwischensumme, VonOZ, BisOZ, Druckwährung, VonLfdNr, BisLfdNr, Zwischensumme_NurMaterial)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Keys 12 and 01 introduce execution descriptions; their defaults start with "***" and end
    ''' with a line break.
    ''' </summary>
    Public Property Ausführungsbeschreibung() As String
        Get
            Return GetText("12")
        End Get
        Set(ByVal Wert As String)
            SetText("12", Wert)
        End Set
    End Property

    Public Property GemäßAusführungsbeschreibung() As String
        Get
            Return GetText("01")
        End Get
        Set(ByVal Wert As String)
            SetText("01", Wert)
        End Set
    End Property

    ''' <summary>
    ''' Keys 61 and 62 introduce reference and repetition descriptions; in the default for 62, {0}
    ''' is the OZ referred to.
    ''' </summary>
    Public Property Bezugsbeschreibung() As String
        Get
            Return GetText("61")
        End Get
        Set(ByVal Wert As String)
            SetText("61", Wert)
        End Set
    End Property

    ''' <summary>
    ''' Quantity text for surcharge lines on a Blankett, default ".......".
    ''' </summary>
    Public Property Format_ZuschlagMengeBeiBlankett() As String
        Get
            Return GetText("66")
        End Get
        Set(ByVal Value As String)
            SetText("66", Value)
        End Set
    End Property

    Public Property Wiederholungsbeschreibung() As String
        Get
            Return GetText("62")
        End Get
        Set(ByVal Wert As String)
            SetText("62", Wert)
        End Set
    End Property

    ''' <summary>
    ''' Keys 02 to 04 are printed in place of the total price for alternative, contingent and free
    ''' positions.
    ''' </summary>
    Public Property Alternativ() As String
        Get
            Return GetText("02")
        End Get
        Set(ByVal Wert As String)
            SetText("02", Wert)
        End Set
    End Property

    Public Property Eventual() As String
        Get
            Return GetText("03")
        End Get
        Set(ByVal Wert As String)
            SetText("03", Wert)
        End Set
    End Property

    Public Property OhneBerechnung() As String
        Get
            Return GetText("04")
        End Get
        Set(ByVal Wert As String)
            SetText("04", Wert)
        End Set
    End Property

    ''' <summary>
    ''' Keys 05 to 07 are patterns with {0} for the order, article or RALDEREL number.
    ''' </summary>
    Public Property Bez_BestellNr() As String
        Get
            Return GetText("05")
        End Get
        Set(ByVal Value As String)
            SetText("05", Value)
        End Set
    End Property

    Public Property Bez_ArtikelNr() As String
        Get
            Return GetText("06")
        End Get
        Set(ByVal Value As String)
            SetText("06", Value)
        End Set
    End Property

    Public Property Bez_RALDERELNr() As String
        Get
            Return GetText("07")
        End Get
        Set(ByVal Value As String)
            SetText("07", Value)
        End Set
    End Property

    ''' <summary>
    ''' Key 77 filled in order; the registered samples "STLB-Bau", "10", "2001", "080" give
    ''' "STLB-Bau: 10/2001 080" plus a line break.
    ''' </summary>
    ReadOnly Property Format_STLB_BauNr(ByVal KatName As String, ByVal VersionMonat As String, ByVal VersJahr As String, ByVal LB As String) As String
        Get
            Return String.Format(Bez_STLB_BauNr, KatName, VersionMonat, VersJahr, LB)
        End Get
    End Property

    Public Property Bez_STLB_BauNr As String
        Get
            Return GetText("77")
        End Get
        Set(Value As String)
            SetText("77", Value)
        End Set
    End Property

    ''' <summary>
    ''' Pattern with {0} for the grouped number from Format_STLNr, default "StL-Nr {0}".
    ''' </summary>
    Public Property Bez_STLNr() As String
        Get
            Return GetText("17")
        End Get
        Set(ByVal Value As String)
            SetText("17", Value)
        End Set
    End Property


    ''' <summary>
    ''' Splits the number into groups of 2.3/3.2.2.2.2 characters and removes trailing dots left by
    ''' missing groups. Example "0123456789" gives "01.234/567.89...", trimmed to "01.234/567.89",
    ''' then "StL-Nr 01.234/567.89". A blank input returns an empty string, not the pattern.
    ''' </summary>
    ReadOnly Property Format_STLNr(ByVal StLNr As String) As String
        Get
            Dim strTMP As String
            If Trim(StLNr) <> "" Then
                strTMP = Mid(StLNr, 1, 2) & "." & Mid(StLNr, 3, 3) & "/" & Mid(StLNr, 6, 3) & "." & Mid(StLNr, 9, 2) & "." & Mid(StLNr, 11, 2) & "." & Mid(StLNr, 13, 2) & "." & Mid(StLNr, 15, 2)
                Do While Right(strTMP, 1) = "."
                    strTMP = Left(strTMP, Len(strTMP) - 1)
                Loop
                Return String.Format(Bez_STLNr, strTMP)
            Else
                Return ""
            End If
        End Get
    End Property


    ''' <summary>
    ''' A quantity other than exactly 1 uses the per-piece text (key 08); exactly 1 uses key 42.
    ''' Example: Menge 3 and 80 minutes give "Lohn einzel :   80.0 Minuten". The setter discards its
    ''' value.
    ''' </summary>
    Property Format_Pos_LohnminutenEinzel(ByVal Menge As Double, ByVal AnzahlLohnMinuten As Double) As String
        Get
            If Menge <> 1 Then
                Return String.Format(Bez_LohnEinzel, Format_Lohnminuten(AnzahlLohnMinuten))
            Else
                Return String.Format(Bez_Lohn_EinStück, Format_Lohnminuten(AnzahlLohnMinuten))
            End If
        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    ''' <summary>
    ''' Returns text only when Menge is not 1; the minutes are formatted as given and not multiplied
    ''' by Menge. The setter discards its value.
    ''' </summary>
    Property Format_Pos_LohnminutenGesamt(ByVal Menge As Double, ByVal AnzahlLohnMinuten As Double) As String
        Get
            If Menge <> 1 Then
                Return String.Format(Bez_LohnGesamt, Format_Lohnminuten(AnzahlLohnMinuten))
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
        End Set
    End Property


    ''' <summary>
    ''' Replaces the placeholders in key 70 regardless of case. [MWSTBetrag] uses the one-argument
    ''' Format_Währungsbetrag, which has no grouping and uses "." as decimal separator. Example
    ''' (0.19, 38, "EUR") gives "Endbetrag inkl. 19.0 % MWSt = 38 EUR". The parameter hides the
    ''' Druckwährung property.
    ''' </summary>
    Public Function Format_RechbetragInklMWST(ByVal MWSTSatz As Double, ByVal MWSTBetrag As Double, ByVal Druckwährung As String) As String
        Dim strTemp As String

        strTemp = GetText("70")
        strTemp = Replace(strTemp, "[MWSTSatz%]", Format_MWSTSatz(MWSTSatz), , , CompareMethod.Text)
        strTemp = Replace(strTemp, "[MWSTBetrag]", Format_Währungsbetrag(MWSTBetrag), , , CompareMethod.Text)
        strTemp = Replace(strTemp, "[Druckwährung]", Druckwährung, , , CompareMethod.Text)
        Return strTemp
    End Function

    ''' <summary>
    ''' Keys 08 and 09 are patterns with {0} for the formatted minutes.
    ''' </summary>
    Public Property Bez_LohnEinzel() As String
        Get
            Return GetText("08")
        End Get
        Set(ByVal Value As String)
            SetText("08", Value)
        End Set
    End Property


    Public Property Bez_LohnGesamt() As String
        Get
            Return GetText("09")
        End Get
        Set(ByVal Value As String)
            SetText("09", Value)
        End Set
    End Property


    ''' <summary>
    ''' The getter fills the parameterless text (key 44) with the formatted minutes; the setter
    ''' writes key 44 directly and ignores the minutes.
    ''' </summary>
    Property Bez_Materialbedarf_LohnÜberAlles(ByVal AnzahlLohnMinuten As Double) As String
        Get
            Return String.Format(Bez_Materialbedarf_LohnÜberAlles, Format_Lohnminuten(AnzahlLohnMinuten))
        End Get
        Set(ByVal Value As String)
            SetText("44", Value)
        End Set
    End Property


    ''' <summary>
    ''' Key 44, default "Lohn über alles : {0} Minuten".
    ''' </summary>
    Public Property Bez_Materialbedarf_LohnÜberAlles() As String
        Get
            Return GetText("44")
        End Get
        Set(ByVal Value As String)
            SetText("44", Value)
        End Set
    End Property


    ''' <summary>
    ''' Key 42 is used by Format_Pos_LohnminutenEinzel when the quantity is exactly 1.
    ''' </summary>
    Public Property Bez_Lohn_EinStück() As String
        Get
            Return GetText("42")
        End Get
        Set(ByVal Value As String)
            SetText("42", Value)
        End Set
    End Property

    ''' <summary>
    ''' Key 10, default "Lohn:   {0} Minuten".
    ''' </summary>
    Public Property Bez_LohnMinAusgabe() As String
        Get
            Return GetText("10")
        End Get
        Set(ByVal Value As String)
            SetText("10", Value)
        End Set
    End Property

    ''' <summary>
    ''' Keys 19 to 22 are chosen by the three-argument GetLieferMontierenText for one-part
    ''' positions.
    ''' </summary>
    Public Property Bez_NurLiefern() As String
        Get
            Return GetText("19")
        End Get
        Set(ByVal Value As String)
            SetText("19", Value)
        End Set
    End Property

    Public Property Bez_NurMontieren() As String
        Get
            Return GetText("20")
        End Get
        Set(ByVal Value As String)
            SetText("20", Value)
        End Set
    End Property

    Public Property Bez_NurGeliefert() As String
        Get
            Return GetText("21")
        End Get
        Set(ByVal Value As String)
            SetText("21", Value)
        End Set
    End Property

    Public Property Bez_NurMontiert() As String
        Get
            Return GetText("22")
        End Get
        Set(ByVal Value As String)
            SetText("22", Value)
        End Set
    End Property

    ''' <summary>
    ''' Keys 78 to 80 are read-only here; there is no setter.
    ''' </summary>
    ReadOnly Property Bez_GAEBLeitbeschreibung() As String
        Get
            Return GetText("78")
        End Get
    End Property

    ReadOnly Property Bez_GAEBUnterbeschreibung() As String
        Get
            Return GetText("79")
        End Get
    End Property

    ReadOnly Property Bez_GAEBZuschlagsposition() As String
        Get
            Return GetText("80")
        End Get
    End Property

    ''' <summary>
    ''' An empty LfdNrUB gives an empty string; otherwise it fills {0} of key 79.
    ''' </summary>
    Public Function Format_GAEBUnterbeschreibung(ByVal LfdNrUB As System.String) As String
        If LfdNrUB <> "" Then
            Return String.Format(Bez_GAEBUnterbeschreibung, LfdNrUB)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Keys 23 and 24 are chosen when both material and labour are present.
    ''' </summary>
    Public Property Bez_LiefernMontieren() As String
        Get
            Return GetText("23")
        End Get
        Set(ByVal Value As String)
            SetText("23", Value)
        End Set
    End Property

    Public Property Bez_GeliefertMontiert() As String
        Get
            Return GetText("24")
        End Get
        Set(ByVal Value As String)
            SetText("24", Value)
        End Set
    End Property

    ''' <summary>
    ''' Both parts select key 63, labour only selects 64, material only selects 65, and neither
    ''' gives an empty string.
    ''' </summary>
    ReadOnly Property Bez_BlankettLohnMaterialText(ByVal LohnVorhanden As Boolean, ByVal MaterialVorhanden As Boolean) As String
        Get
            If LohnVorhanden And MaterialVorhanden Then
                Return GetText("63")
            ElseIf LohnVorhanden Then
                Return GetText("64")
            ElseIf MaterialVorhanden Then
                Return GetText("65")
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Keys 71 to 76 introduce special positions and levels; all are read-only here.
    ''' </summary>
    ReadOnly Property EinleitungEventualPosOhneGB() As String
        Get
            Return GetText("71")
        End Get
    End Property

    ReadOnly Property EinleitungEventualPosMitGB() As String
        Get
            Return GetText("72")
        End Get
    End Property

    ReadOnly Property EinleitungGrundbereich() As String
        Get
            Return GetText("73")
        End Get
    End Property

    ReadOnly Property EinleitungGrundposition() As String
        Get
            Return GetText("74")
        End Get
    End Property

    ReadOnly Property EinleitungAlternativHierarchiestufe() As String
        Get
            Return GetText("75")
        End Get
    End Property

    ReadOnly Property EinleitungAlternativePosition() As String
        Get
            Return GetText("76")
        End Get
    End Property


    ''' <summary>
    ''' The key is 50 plus ZeilentypAnpassen(intStufe). Str puts a leading space before positive
    ''' numbers, which Trim removes. Example: 20 maps to 2, giving key "52" with default "Los".
    ''' </summary>
    Property Bez_Hierarchiestufe(ByVal intStufe As Short) As String
        Get
            Return GetText(Trim(Str(ZeilentypAnpassen(intStufe) + 50)))
        End Get
        Set(ByVal Value As String)
            SetText(Trim(Str(50 + ZeilentypAnpassen(intStufe))), Value)
        End Set
    End Property

    ''' <summary>
    ''' Values from 10 to 40 are divided with floating "/" and converted back with banker's
    ''' rounding: 10 gives 1, 40 gives 4, 15 gives 2 and 25 gives 2. Values above 40 and -1 give 0.
    ''' Every other value is returned unchanged, so 3 stays 3.
    ''' </summary>
    Public Function ZeilentypAnpassen(ByVal Stufe As Integer) As Integer
        If Stufe > 40 Then
            'Zusatzlevel
            Return 0
        ElseIf Stufe <= 40 And Stufe >= 10 Then
            Return Stufe / 10
        ElseIf Stufe = -1 Then
            Return 0
        Else
            Return Stufe
        End If
    End Function

    ''' <summary>
    ''' Keys 25 and 26 are headings for hierarchy summaries; {0} in key 25 is the level name.
    ''' </summary>
    Public Property Bez_Hierarchiezusammenstellung() As String
        Get
            Return GetText("25")
        End Get
        Set(ByVal Wert As String)
            SetText("25", Wert)
        End Set
    End Property

    Public Property Bez_GesamtHierarchiezusammenstellung() As String
        Get
            Return GetText("26")
        End Get
        Set(ByVal Wert As String)
            SetText("26", Wert)
        End Set
    End Property

    ''' <summary>
    ''' Key 31, default "unbelegte{0} {1}", with {0} as the suffix and {1} as the level name.
    ''' </summary>
    Public Property Bez_FehlendeHierarchiestufe() As String
        Get
            Return GetText("31")
        End Get
        Set(ByVal Wert As String)
            SetText("31", Wert)
        End Set
    End Property


    ''' <summary>
    ''' The level name "Los" (compared without case) gets the suffix "s"; all others get "r". With
    ''' defaults this gives "unbelegtes Los" or "unbelegter Titel". The setter discards its value.
    ''' </summary>
    Public Property Bez_FehlendeHierarchiestufe(ByVal intStufe As Short) As String
        Get
            If strHStufenBez(intStufe) = "Los" Then
                Return String.Format(Bez_FehlendeHierarchiestufe, "s", strHStufenBez(intStufe))
            Else
                Return String.Format(Bez_FehlendeHierarchiestufe, "r", strHStufenBez(intStufe))
            End If
        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    ''' <summary>
    ''' Key 28, default "Summe {0}", with {0} as the OZ of the sum line.
    ''' </summary>
    Public Property Pos_HierarchieSumme() As String
        Get
            Return GetText("28")
        End Get
        Set(ByVal Wert As String)
            SetText("28", Wert)
        End Set
    End Property

    ''' <summary>
    ''' With the default, OZ "1.2" gives "Summe 1.2"; the setter discards its value.
    ''' </summary>
    Property Pos_HierarchieSumme(ByVal OZ As String) As String
        Get
            Return String.Format(Pos_HierarchieSumme, OZ)
        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    Public Property Bez_HierarchieSumme() As String
        Get
            Return GetText("27")
        End Get
        Set(ByVal Wert As String)
            SetText("27", Wert)
        End Set
    End Property


    ''' <summary>
    ''' The default "{1}" shows only Bez; OZ is available as {0} for custom patterns. The setter
    ''' discards its value.
    ''' </summary>
    Property Bez_HierarchieSumme(ByVal OZ As String, ByVal Bez As String) As String
        Get
            Return String.Format(Bez_HierarchieSumme, OZ, Bez)
        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    Public Property Bez_Nachtrag() As String
        Get
            Return GetText("34")
        End Get
        Set(ByVal Wert As String)
            SetText("34", Wert)
        End Set
    End Property

    ''' <summary>
    ''' A blank or space-only value gives an empty string instead of the filled pattern; the setter
    ''' discards its value.
    ''' </summary>
    Property Bez_Nachtrag(ByVal strW As String) As String
        Get
            If Trim(strW) <> "" Then
                Return String.Format(Bez_Nachtrag, strW)
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    ''' <summary>
    ''' Keys 120 and 121 label the net and gross totals before deduction of advance invoices; both
    ''' default to "Zwischensumme".
    ''' </summary>
    Public Property Bez_NettoRechSummeVorABAbzug() As String
        Get
            Return GetText("120")
        End Get
        Set(ByVal Value As String)
            SetText("120", Value)
        End Set
    End Property

    Public Property Bez_BruttoRechSummeVorABAbzug() As String
        Get
            Return GetText("121")
        End Get
        Set(ByVal Value As String)
            SetText("121", Value)
        End Set
    End Property

    ''' <summary>
    ''' Uses the bare key "107" instead of GetKey, so the pattern is cached and stored under "107"
    ''' for all codes and has no registry entry. The default "dd.MM.yyyy" gives two-digit day and
    ''' month and a four-digit year separated by dots.
    ''' </summary>
    Public Function FormatDatum(ByVal D As DateTime) As String
        Return Format(D, GetTextRaw("107", "dd.MM.yyyy"))
    End Function

    ''' <summary>
    ''' Replaces "[DD.MM.YYYY]" in key 104, regardless of case, with the date from FormatDatum.
    ''' </summary>
    Public Function EinleitenderTextABÜbersicht(ByVal DruckDatum As Date) As String

        Dim strTemp As String = GetText("104")
        strTemp = Replace(strTemp, "[DD.MM.YYYY]", FormatDatum(DruckDatum), , , CompareMethod.Text)
        Return strTemp
    End Function

    ''' <summary>
    ''' Builds one line of the advance-invoice overview from key 122, or from key 125 when
    ''' MWSTBetrag is exactly 0.
    ''' </summary>
    Public Function TextAktRechnungABÜbersicht(ByVal RechNr As String, ByVal NettoBetrag As Double, ByVal MWSTSatz As Double, ByVal MWSTBetrag As Double, ByVal DruckDatum As DateTime) As String
        Dim strTemp As String = GetText("122")
        Dim strD As String

        ' The zero check replaces the pattern before any placeholder is filled. An empty RechNr
        ' then prints as "KEINE".
        If MWSTBetrag = 0 Then
            strTemp = GetText("125")
        End If

        'keine Rechnungsnummer vorhanden
        If RechNr = "" Then
            strTemp = Replace(strTemp, "[RechnungNr]", "KEINE", , , CompareMethod.Text)
        Else
            strTemp = Replace(strTemp, "[RechnungNr]", RechNr, , , CompareMethod.Text)
        End If
        ' Both amounts use VB Format with the key 18 pattern, so 1234.5 gives "1,234.50" with the
        ' current culture's separators, unlike the "{0:N}" prices elsewhere.
        strTemp = Replace(strTemp, "[NettoRechbetrag]", Format(NettoBetrag, Format_Währungsbetrag), , , CompareMethod.Text)
        strTemp = Replace(strTemp, "[MWSTSatz%]", Format_MWSTSatz(MWSTSatz), , , CompareMethod.Text)
        strTemp = Replace(strTemp, "[MWSTBetrag]", Format(MWSTBetrag, Format_Währungsbetrag), , , CompareMethod.Text)
        ' This placeholder is spelled with "ae", matching the defaults of keys 122 and 125, while
        ' key 70 uses "[Druckwährung]".
        strTemp = Replace(strTemp, "[Druckwaehrung]", Druckwährung, , , CompareMethod.Text)

        strD = FormatDatum(DruckDatum)
        strTemp = Replace(strTemp, "[DD.MM.YYYY]", strD, , , CompareMethod.Text)
        Return strTemp
    End Function

    ''' <summary>
    ''' Val reads the leading number, so "3" gives 3 and non-numeric text gives 0, not 2. The catch
    ''' returns 2 only when the conversion itself fails, for example when the value is too large for
    ''' Integer.
    ''' </summary>
    Public Function AnzahlLeerzeilenVorABRechÜberschrift() As Integer
        Dim strTemp As String
        Try
            strTemp = GetText("123")
            Return CInt(Val(strTemp))
        Catch ex As Exception
            Return 2
        End Try
    End Function

    ''' <summary>
    ''' Line type read from key 105, default "Abzug"; ZeilentypABRechÜbersicht returns the same key.
    ''' </summary>
    Public Function ZeilentypABRechÜberschrift() As String
        Return GetText("105")
    End Function

    Public Function TextNachABRechÜbersicht() As String
        Return GetText("106")
    End Function

    Public Function ZeilentypABRechÜbersicht() As String
        Return GetText("105")
    End Function

    ''' <summary>
    ''' Key 124, printed before the open amount in the overview.
    ''' </summary>
    Public Function ABRechÜbersichtDruckEPText() As String
        Return GetText("124")
    End Function
#End Region

#Region "Konstruktor/Destruktor"
    ''' <summary>
    ''' Without an argument the code is "SDE".
    ''' </summary>
    Public Sub New()
        Me.New("SDE")
    End Sub

    ''' <summary>
    ''' objCol must exist before RegisterVorgabeTexte, because registering numbered keys reads their
    ''' values through the cache.
    ''' </summary>
    Public Sub New(ByVal LKZ As String)
        'Konstruktor
        MyBase.New()
        strLKZ = LKZ

        objCol = New Collection
        objWeitereLieferMontierenText = New clsWeitereLieferMontierenText(SqlConnect.GetSqlCon())
        RegisterVorgabeTexte()
    End Sub


    ''' <summary>
    ''' Resets the code to "SDE" and replaces the cache, so a code or values set earlier are dropped
    ''' before the registry is rebuilt.
    ''' </summary>
    Public Overrides Sub Init()
        MyBase.Init()
        strLKZ = "SDE"
        objCol = New Collection
        objWeitereLieferMontierenText = New clsWeitereLieferMontierenText(SqlConnect.GetSqlCon())
        RegisterVorgabeTexte()
    End Sub

#End Region
#Region "Verwaltung der Texte"
    ''' <summary>
    ''' Registers stored rows first and built-in entries second; because RegisterFormat keeps the
    ''' first entry per key, order decides which entry fields survive.
    ''' </summary>
    Private Sub RegisterVorgabeTexte()
        Dim strTemp As String
        ' The old registry is discarded; the value cache objCol is kept.
        objColReg = New Collection
        Dim objDS As DataSet
        '--------------------------------------------------------------------------
        'Auslesen der kundenspezifischen WE Vorlagen
        objDS = SqlConnect.OpenDataset("SELECT * FROM Auftrag_StandardTexte_Details WHERE FeldName LIKE 'DRK_%_" & Replace(LKZ, "'", "''") & "'")

        For Each R As DataRow In objDS.Tables(0).Rows
            ' Mid from position 5 drops the four-character "DRK_" prefix and keeps up to ten
            ' characters; "DRK_35_SDE" becomes "35_SDE" before being cut at "_" by
            ' UtilString.CutBeforeChar.
            strTemp = Mid(R("Feldname"), 5, 10)
            strTemp = UtilString.CutBeforeChar(strTemp, "_", "l")

            ' Stored rows are registered without parent, menu label or description. If a short key
            ' equals a built-in number, the built-in registration below is skipped and these blank
            ' fields remain.
            RegisterFormat(strTemp, "", "", 0, R("Wert").ToString, "", "")
        Next

        ' Used only to read the custom properties that begin the defaults of keys 30 and 33.
        Dim v As New clsVorgaben
        ' Root node "a", labelled with the code. Letter keys are group nodes whose Value is stored
        ' as given: "aa", "cc", "bb", "dd", "ab", "ee" and "ii" hang under "a"; "ff", "gg" and
        ' "hh" under "bb"; "ia" and "ib" under "ii".
        RegisterFormat("a", "", strLKZ, 0, "", "", "")
        RegisterFormat("aa", "a", "GAEB", 1, "", "", "")
        ' For numbered entries, Wert is the default, Beschreibung is the help text and the
        ' remaining strings are samples. The first sample is not stored: key 12 with ("001",
        ' "Ausführungsbeschreibung") keeps only "Ausführungsbeschreibung", as P1 with Nr 0.
        RegisterFormat("01", "aa", "Einleitung einer Ausführungsbeschreibung", 0, "***Ausführung gemäß Ausführungsbeschreibung {0}" & vbNewLine, "Ausgabe des einleitenden Textes für Ausführungsbeschreibungen " & vbNewLine & _
                                                                                         "{0}=Nummer der Ausführungsbeschreibung", "001")
        RegisterFormat("12", "aa", "gemäß einer Ausführungsbeschreibung", 0, "***Ausführungsbeschreibung {0}" & vbNewLine & "{1}", "Ausgabe des einleitenden Textes für Ausführungsbeschreibungen " & vbNewLine & _
                                                                                                  "{0}=Nummer der Ausführungsbeschreibung, {1}=Bezeichnung der Ausführungsbeschreibung", "001", "Ausführungsbeschreibung")
        RegisterFormat("61", "aa", "Einleitung einer Bezugsbeschreibung", 0, "*** Bezugsbeschreibung" & vbNewLine, "Ausgabe des einleitenden Textes für Bezugsbeschreibungen", "")
        RegisterFormat("62", "aa", "Einleitung einer Wiederholungsbeschreibung", 0, "*** Wiederholungsbeschreibung zu {0}, jedoch" & vbNewLine, "Ausgabe des einleitenden Textes für eine Wiederholungsbeschreibung " & vbNewLine & _
                                                                                        "{0}=OZ der Bezugsbeschreibung", "001")
        RegisterFormat("71", "aa", "Einleitung einer Bedarfsposition ohne Gesamtpreis", 0, "*** Bedarfsposition ohne GB" & vbNewLine, "Ausgabe des einleitenden Textes für eine Eventualposition", "")
        RegisterFormat("72", "aa", "Einleitung einer Bedarfsposition mit Gesamtpreis", 0, "*** Bedarfsposition mit GB" & vbNewLine, "Ausgabe des einleitenden Textes für eine Eventualposition", "")
        RegisterFormat("73", "aa", "Einleitung eines Grundbereichs", 0, "*** Grundbereich" & vbNewLine, "Ausgabe des einleitenden Textes für einen Grundbereich(Hierarchiestufe)", "")
        RegisterFormat("74", "aa", "Einleitung einer Grundposition", 0, "*** Grundposition" & vbNewLine, "Ausgabe des einleitenden Textes für ein Grundposition", "")
        RegisterFormat("75", "aa", "Einleitung einer alternativen Hierarchiestufe", 0, "*** Alternativbereich" & vbNewLine, "Ausgabe des einleitenden Textes für eine alternative Hierarchiestufe", "")
        RegisterFormat("76", "aa", "Einleitung einer alternativ Position", 0, "*** Alternativposition" & vbNewLine, "Ausgabe des einleitenden Textes für eine Alternativposition", "")
        RegisterFormat("78", "aa", "Einleitung einer Leitbeschreibung", 0, "*** Leitbeschreibung" & vbNewLine, "Ausgabe des einleitenden Textes für eine Leitbeschreibungsposition", "")
        RegisterFormat("79", "aa", "Einleitung einer Unterbeschreibung", 0, "*** Unterbeschreibung {0}" & vbNewLine, "Ausgabe des einleitenden Textes für eine Unterbeschreibungsposition" & vbNewLine & "{0} LfdNr. der Unterbeschreibung", "")
        RegisterFormat("80", "aa", "Einleitung einer Zuschlagsposition", 0, "*** Zuschlagsposition" & vbNewLine, "Ausgabe des einleitenden Textes für eine Zuschlagsposition", "")
        RegisterFormat("34", "aa", "Nachtragsmarkierung", 0, "Nachtrag {0}" & vbNewLine, "Wenn es sich um eine Nachtragsposition oder eine Hierarchiestufe handelt, wird als erste Zeile der Position die Nachtragskennung im hier angegebenen Format ausgegeben." & vbNewLine & vbNewLine & _
                                                                                        "{0}=Nachtragskennung", "001")
        RegisterFormat("25", "aa", "Überschrift Hierarchiezusammenstellung", 0, "{0} - Hierarchiezusammenstellung", "Überschrift einer Hierarchiezusammenstellung" & vbNewLine & _
                                                                                        "{0}=Bezeichnung der Hierarchiestufe", "")
        RegisterFormat("26", "aa", "Überschrift Gesamt Hierarchiezusammenstellung", 0, "Gesamt - Zusammenstellung", "Überschrift für die Gesamthierarchiezusammenstellung", "")
        RegisterFormat("27", "aa", "Hierarchiesummenzeile", 0, "{1}", "Bezeichnung einer Hierarchiesumme {0}=OZ, {1}=Bezeichnung der Hierarchie", "")
        '--------------------------------------------------------------------------
        'Positionstexte - Ausgabeformate
        RegisterFormat("cc", "a", "Positionen Ausgabetexte", 0, "", "", "")
        RegisterFormat("13", "cc", "Bestellnummer+Artikelnummer", 0, "[TextBestellNummer][TextArtikelNummer]" & vbNewLine, "Text für die kombinierte Ausgabe der Bestell- und Artikelnummer.", "0123456789", "999999")
        RegisterFormat("14", "cc", "Artikelnummer+Bestellnummer", 0, "[TextArtikelNummer][TextBestellNummer]" & vbNewLine, "Text für die kombinierte Ausgabe der Artikel- und Bestellnummer.", "0123456789", "999999")
        RegisterFormat("15", "cc", "nur Bestellnummer", 0, "[TextBestellNummer]" & vbNewLine, "Text für die Ausgabe der Bestellnummer", "0123456789")
        RegisterFormat("16", "cc", "nur Artikelnummer", 0, "[TextArtikelNummer]" & vbNewLine, "Text für die Ausgabe der Artikelnummer", "0123456789")
        RegisterFormat("05", "cc", "Bestellnummerausgabe", 0, "Best-Nr: {0}", "Ergibt den Wert für den Platzhalter [TextBestellNummer] {0}=Bestellnummer", "123456789")
        RegisterFormat("06", "cc", "Artikelnummerausgabe", 0, "Art-Nr: {0}", "Ergibt den Wert für den Platzhalter [TextArtikelNummer] {0}=Artikelnummer", "123456789")
        RegisterFormat("07", "cc", "RALDEREL-Nummerausgabe", 0, "RALDEREL-Nr: {0}", "Format für die Ausgabe einer RALDEREL-Nummer {0}=RALDEREL Nummer", "1234")
        RegisterFormat("17", "cc", "StL Nummer", 0, "StL-Nr {0}", "Format für die Ausgabe einer STL-Nummer {0}=STL Nummer", "1234")
        RegisterFormat("77", "cc", "STLB-Bau Nummer", 0, "{0}: {1}/{2} {3}" & vbNewLine, "Format für die Ausgabe einer STLB-Nummer {0}=Katalog, {1}=Version Monat, {2}=Version Jahr, {3}=LB", "STLB-Bau", "10", "2001", "080")
        RegisterFormat("02", "cc", "alternative Position", 0, "Alternativ", "Ausgabetext des Gesamtpreises bei alternativen Positionen", "Alternativ")
        RegisterFormat("03", "cc", "eventuale Position", 0, "Eventual", "Ausgabetext des Gesamtpreises bei eventual Positionen", "Eventual")
        RegisterFormat("04", "cc", "Position ohne Berechnung", 0, "o.Berechnung", "Ausgabetext des Gesamtpreises bei Positionen ohne Berechnung", "o.Berechnung")
        '--------------------------------------------------------------------------
        'Positionstexte - Ausgabe Formate
        RegisterFormat("bb", "a", "Positionen", 0, "", "", "")
        RegisterFormat("ff", "bb", "Materialbedarf - Ausgabeformate", 0, "", "", "")
        RegisterFormat("08", "ff", "Ausgabe Lohn einzel", 0, "Lohn einzel :   {0} Minuten", "Format für die Ausgabe der einzel Lohnminuten einer Position wenn mehr als ein Stück angeboten werden {0}=Anzahl Lohnminuten", "80")
        RegisterFormat("09", "ff", "Ausgabe Lohn gesamt", 0, "Lohn gesamt :   {0} Minuten", "Format für die Ausgabe der gesamt Lohnminuten einer Position wenn mehr als ein Stück angeboten werden {0}=Anzahl Lohnminuten", "80")
        RegisterFormat("42", "ff", "Ausgabe Lohn", 0, "Lohn: {0} Minuten", "Format für die Ausgabe der Lohnminuten einer Position wenn nur ein Stück angeboten wird {0}=Anzahl Lohnminuten", "80")
        RegisterFormat("43", "ff", "Lohnminuten - Mengenformat", 0, "#,#0.0", "Format für die Ausgabe von Lohnminuten", "100.50")
        RegisterFormat("40", "ff", "Einzelpreisausgabe", 0, "......................", "Was soll im Fall einer Materialbedarfsliste als Preis ausgegeben werden", "......................")
        RegisterFormat("41", "ff", "Gesamtpreisausgabe", 0, "......................", "Was soll im Fall einer Materialbedarfsliste als Preis ausgegeben werden", "......................")
        RegisterFormat("44", "ff", "Ausgabe Lohn für gesamten Ausdruck", 0, "Lohn über alles : {0} Minuten", "Ausgabe der gesamten Lohnminuten des Auftrag", "10")
        RegisterFormat("10", "bb", "Ausgabe Anzahl Lohnminuten", 0, "Lohn:   {0} Minuten", "Format für die Ausgabe des Lohnanteils {0}=Anzahl Lohnminuten", "80")

        RegisterFormat("gg", "bb", "Druck von Blankett", 0, "", "", "")
        RegisterFormat("35", "gg", "Einzelpreisausgabe", 0, "......................", "Was soll im Fall von Blankett als Preis ausgegeben werden", "......................")
        RegisterFormat("36", "gg", "Gesamtpreisausgabe", 0, "......................", "Was soll im Fall von Blankett als Preis ausgegeben werden", "......................")
        RegisterFormat("63", "gg", "Ausgabe Lohn und Material", 0, "Material :  ..................   Lohn :  ..................", "Text der ausgegeben werden soll wenn Lohn und Material vorhanden sind", "......................")
        RegisterFormat("64", "gg", "Ausgabe Lohn", 0, "Lohn :  ..................", "Text der ausgegeben werden soll wenn nur Lohn vorhanden ist", "......................")
        RegisterFormat("65", "gg", "Ausgabe Material", 0, "Material :  ..................", "Text der ausgegeben werden soll wenn nur Material vorhanden ist", "......................")
        RegisterFormat("66", "gg", "Mengenangabe Zu-/Abschlag", 0, ".......", "Text der als Menge beim Ausdruck eines Blanketts ausgegeben werden soll", ".......")
        RegisterFormat("81", "gg", "Abschlag pro Position", 0, "..........% Abschlag = .............{0}", "Welcher Text soll bei einem angegebenen Abschlag ausgegeben werden {0}=Druckwährung", "€")
        RegisterFormat("82", "gg", "Zuschlag pro Position", 0, "..........% Zuschlag = .............{0}", "Welcher Text soll bei einem angegebenen Zuschlag ausgegeben werden {0}=Druckwährung", "€")

        RegisterFormat("hh", "bb", "Druck von Lieferschein ohne Preiseausgabe", 0, "", "", "")
        RegisterFormat("56", "hh", "Einzelpreisausgabe", 0, "......................", "Was soll im Fall eines Lieferscheins als Preis ausgegeben werden", "......................")
        RegisterFormat("57", "hh", "Gesamtpreisausgabe", 0, "......................", "Was soll im Fall eines Lieferscheins als Preis ausgegeben werden", "......................")

        RegisterFormat("37", "bb", "Abschlag pro Position", 0, "{0}{3} - {1}% Abschlag = {2}{3}", "Welcher Text soll bei einem angegebenen Abschlag ausgegeben werden {0}=Einzelpreis, {1}=%Abschlag, {2}=Einzelpreis inkl. Abschlag, {3}=Druckwährung", "10", "0.10", "9", "€")
        RegisterFormat("38", "bb", "Zuschlag pro Position", 0, "{0}{3} + {1}% Zuschlag = {2}{3}", "Welcher Text soll bei einem angegebenen Zuschlag ausgegeben werden" & _
                                                                                    "{0}=Einzelpreis, {1}=%Abschlag, {2}=Einzelpreis inkl. Zuschlag, {3}=Druckwährung", "10", "0.10", "11", "€")
        RegisterFormat("39", "bb", "Format des Prozentsatzes eines Zu-/Abschlags", 0, "#,##0.00", "Wie soll die Prozentzahl eines Zu-/Abschlags formatiert werden", "10")

        '--------------------------------------------------------------------------
        'Formelement für die Lieferung Montur und Teilrechnung 
        RegisterFormat("dd", "a", "Positionen - liefern / montieren Texte", 0, "", "", "")
        RegisterFormat("19", "dd", "liefern Text", 0, "liefern", "Text für nur liefern einer Position", "")
        RegisterFormat("20", "dd", "montieren Text", 0, "montieren", "Text für die Montage einer Position", "")
        RegisterFormat("21", "dd", "geliefert Text", 0, "geliefert", "Text für die Montage einer Position", "")
        RegisterFormat("22", "dd", "montiert Text", 0, "montiert", "Text für die Montage einer Position", "")
        RegisterFormat("23", "dd", "liefern und montieren Text", 0, "liefern und montieren", "Text für die Lieferung und Montage einer Position", "")
        RegisterFormat("24", "dd", "geliefert und montiert Text", 0, "geliefert und montiert", "Text für die Lieferung und Montage einer Position", "")
        '--------------------------------------------------------------------------
        'General
        RegisterFormat("18", "bb", "Format Währungsungsbeträge", 0, "#,##0.00", "Format für die Ausgabe von Währungsbeträgen ohne Währungskennzeichen!", "1234.92")
        RegisterFormat("28", "bb", "Summenzeile", 0, "Summe {0}", "Format für die Ausgabe einer Summe. {0}=OZ der Summenzeile", "100.50")
        RegisterFormat("29", "bb", "Mengenformat", 0, "#,##0.00#", "Format für die Ausgabe von Mengen ohne Einheit!", "100.50")
        ' Default of key 30: the Auftr_ZuschlagBez custom property followed by " von {0} bis {1}
        ' auf {2}".
        RegisterFormat("30", "bb", "Zuschlagtext", 0, v.GetCustomProperty("Auftr_ZuschlagBez") & " von {0} bis {1} auf {2}", "Ausgabetext für Zuschläge. {0}=VonOZ, {1}=BisOZ, {2}=Währung, {3}=VonLfdNr, {4}=BisLfdNr", "1.10", "1.90", "€", "000001", "000017")
        RegisterFormat("31", "bb", "Überschrift - unbelegte Hierarchiestufe", 0, "unbelegte{0} {1}", "Überschrift für fehlende Hierarchiestufen" & vbNewLine & _
                                                                                                          "{0}=s bei Los und r sonst {1}=Bezeichnung der Hierarchiestufe", "")

        'Anteil der Summen - Texte    
        RegisterFormat("ab", "a", "Zwischensummen", 0, "", "", "")
        RegisterFormat("32", "ab", "Text Zwischensumme", 0, "Zwischensumme {5} von {0} bis {1} auf {2}", "Ausgabetext für Zwischensummen." & vbNewLine & _
                                                                                                        "{0}=VonOZ, {1}=BisOZ" & vbNewLine & _
                                                                                                        "{2}=Währung" & vbNewLine & _
                                                                                                        "{3}=VonLfdNr" & vbNewLine & _
                                                                                                        "{4}=BisLfdNr" & vbNewLine & _
                                                                                                        "{5}=Text für Material bzw. Lohn falls auf einen Teil begrenzt wurde", "1.10", "1.90", "€", "000001", "000017", "")
        RegisterFormat("58", "ab", "Text Material", 0, "Material", "Bezeichnung für die Materialsumme bei Zwischensummen", "")
        RegisterFormat("59", "ab", "Text Lohn", 0, "Lohn", "Text für die Lohnsumme bei Zwischensummen", "")
        RegisterFormat("60", "ab", "Text Material und Lohn", 0, "", "Text für Lohn und Material bei Zwischensummen wenn die Summe über beide Anteile gebildet wird", "")

        RegisterFormat("33", "bb", "Abschlagtext", 0, v.GetCustomProperty("Auftr_AbschlagBez") & " von {0} bis {1} auf {2}", "Ausgabetext für Abschläge." & vbNewLine & _
                                                                                                "{0}=VonOZ, {1}=BisOZ" & vbNewLine & _
                                                                                                "{2}=Währung" & vbNewLine & _
                                                                                                "{3}=VonLfdNr, {4}=BisLfdNr", "1.10", "1.90", "€", "000001", "000017")

        '--------------------------------------------------------------------------
        RegisterFormat("ee", "a", "Hierarchiestufenbezeichnungen", 0, "", "", "")
        RegisterFormat("51", "ee", "Titel", 0, "Titel", "erste Hierarchiestufe", "")
        RegisterFormat("52", "ee", "Los", 0, "Los", "zweite Hierarchiestufe", "")
        RegisterFormat("53", "ee", "Abschnitt", 0, "Abschnitt", "dritte Hierarchiestufe", "")
        RegisterFormat("54", "ee", "Hauptabschnitt", 0, "Hauptabschnitt", "vierte Hierarchiestufe", "")
        RegisterFormat("55", "ee", "Hauptabschnitt", 0, "Hauptabschnitt", "fünfte Hierarchiestufe", "")
        '--------------------------------------------------------------------------
        RegisterFormat("ii", "a", "Rechnungen", 0, "", "", "")
        RegisterFormat("126", "ii", "Lieferscheininformationstext vor Ausgabe einer Position", 0, "Geliefert mit Lieferschein Nr. {0} am {1}", "{0}=LSNr, {1}=LSDatum", "LS20150828", "12.09.2015")
        RegisterFormat("127", "ii", "Lieferscheininfo wenn kein LS existiert", 0, "Ohne Lieferschein geliefert", "")
        RegisterFormat("83", "ii", "MWST Prozentsatz", 0, "0.0 %", "Formatierung des Mehrsteuerprozensatzes", "0.19")
        RegisterFormat("84", "ii", "Menge als Prozentzahl", 0, "0.00 %", "Ausgabe der Menge als Prozentzahl", "0.10")
        '--------------------------------------------------------------------------
        RegisterFormat("ia", "ii", "Abzug von Abschlagsrechnungen", 0, "", "", "")
        RegisterFormat("85", "ia", "Nettobetrag Text für Platzhalter [BN_Text]", 0, "Netto", "", "")
        RegisterFormat("86", "ia", "Bruttobetrag Text für Platzhalter [BN_Text]", 0, "Brutto", "", "")
        RegisterFormat("121", "ia", "Brutto Rechnungssumme vor Abzug der Abschlagsrechnungen", 0, "Zwischensumme", "", "")
        RegisterFormat("120", "ia", "Netto Rechnungssumme vor Abzug der Abschlagsrechnungen", 0, "Zwischensumme", "", "")
        '--------------------------------------------------------------------------
        RegisterFormat("ib", "ii", "Rechnung inkl. Mehrwertsteuer", 0, "", "", "")
        RegisterFormat("70", "ib", "Endbetrag", 0, "Endbetrag inkl. [MWSTSatz%] MWSt = [MWSTBetrag] [Druckwährung]", "verfügbare Platzhalter: [BruttoBetrag],[NettoBetrag]," & vbNewLine _
                                                   & "[MWSTBetrag],[MWSTSatz%],[Druckwährung]", "")
        ' Date.Today becomes a String for the ParamArray; as the only sample it is not stored.
        RegisterFormat("104", "ii", "Einleitender Text - AB Rechnungen Zahlungsübersicht", 0, "Rechnungen und Zahlungen bis zum [DD.MM.YYYY]", "Text der vor der Ausgabe der Abschlagsrechnungen mit den zugehörigen Zahlungsinformationen ausgegeben werden soll.", Date.Today)
        RegisterFormat("105", "ii", "Zeilentyp der Vorlage Einleitender Text - AB Rechnungen Zahlungsübersicht", 0, "Abzug", "Diese Option sollten Sie nur ändern wenn Sie genau wissen was sie tun. Andernfalls wird evtl. kein Text mehr ausgegeben!!!", "")
        RegisterFormat("106", "ii", "Text Endbetrag nach AB Rechnungen Zahlungsübersicht", 0, "Verbleibende Forderungen", "", "")
        RegisterFormat("122", "ii", "", 0, "- Rechnung [RechnungNr] vom [DD.MM.YYYY] Netto: [NettoRechbetrag] [Druckwaehrung] + [MWSTSatz%] MwSt: [MWSTBetrag] [Druckwaehrung]", "Für den Fall MWSTBetrag <> 0", "")
        RegisterFormat("125", "ii", "", 0, "- Rechnung [RechnungNr] vom [DD.MM.YYYY] Rechnungsbetrag: [NettoRechbetrag] [Druckwaehrung]", "Für den Fall MWSTBetrag=0", "")
        RegisterFormat("123", "ii", "", 0, "2", "", "")
        RegisterFormat("124", "ii", "", 0, "offener Posten", "Text vor der Ausgabe des offenen AB-Rechnungsbetrags in der AB-Zahlungsübersicht", "")
        v = Nothing
    End Sub

    ''' <summary>
    ''' The default comes from the registry entry, whose Value for numbered keys already holds the
    ''' cached or stored value. If the first attempt throws, the same lookup runs once more outside
    ''' the Try, so a second failure reaches the caller.
    ''' </summary>
    Private Overloads Function GetText(ByVal strKey As String) As String
        Try
            Return GetTextRaw(GetKey(strKey), GetDefaultValue(GetKey(strKey)))
        Catch ex As Exception
        End Try
        Return GetTextRaw(GetKey(strKey), GetDefaultValue(GetKey(strKey)))
    End Function

    ''' <summary>
    ''' Returns the cached value if present; otherwise it asks GetCustomProperty with the default
    ''' and caches whatever comes back.
    ''' </summary>
    Private Overloads Function GetTextRaw(ByVal strKey As String, ByVal DefaultWert As String) As String
        If objCol.Contains(strKey) Then
            Return objCol(strKey)
        Else
            Dim strW As String = GetCustomProperty(strKey, DefaultWert)
            objCol.Add(strW, strKey)
            Return strW
        End If
    End Function

    ''' <summary>
    ''' Updates the cache before the store, so later reads see Wert even when SetCustomProperty
    ''' fails. Returns True when SetCustomProperty reports a result greater than 0.
    ''' </summary>
    Private Function SetText(ByVal strKey As String, ByVal Wert As String) As Boolean
        If objCol.Contains(GetKey(strKey)) Then
            objCol.Remove(GetKey(strKey))
        End If
        objCol.Add(Wert, GetKey(strKey))

        Return SetCustomProperty(GetKey(strKey), Wert) > 0
    End Function

    ''' <summary>
    ''' With code "SDE", key "35" becomes "DRK_35_SDE" and group key "aa" becomes "DRK_aa_SDE".
    ''' </summary>
    Private Function GetKey(ByVal strKey As String) As String
        Return "DRK_" & strKey & "_" & strLKZ
    End Function

    ''' <summary>
    ''' Builds one registry entry as a Collection and adds it under its full key unless that key is
    ''' already present.
    ''' </summary>
    Private Sub RegisterFormat(ByVal Key As String, ByVal ParentKey As String, ByVal MenüBez As String, ByVal BildNr As Int16, ByVal Wert As String, ByVal Beschreibung As String, ByVal ParamArray Parameter() As String)
        Dim objT As Collection
        Dim objP As Collection
        Dim objPH As Collection
        Dim intPos As Short

        objT = New Collection
        objPH = New Collection

        objT.Add(GetKey(Key), "Key")
        ' IsNumeric is True for "01" and "126" but False for group keys such as "ab". Numbered
        ' keys take their current value from GetTextRaw, which also fills the cache.
        If IsNumeric(Key) Then
            objT.Add(GetTextRaw(GetKey(Key), Wert), "Value")
        Else
            objT.Add(Wert, "Value")
        End If

        objT.Add(Beschreibung, "Desc")
        objT.Add(MenüBez, "MenüBez")
        If ParentKey = "" Then
            objT.Add("", "ParentKey")
        Else
            objT.Add(GetKey(ParentKey), "ParentKey")
        End If
        objT.Add(BildNr, "BildNr")

        ' Runs from index 1, so Parameter(0) is not stored; for an empty ParamArray, UBound is -1
        ' and nothing is added. Each sample gets Nr one less than its P key, so "P1" has Nr 0.
        For intPos = 1 To UBound(Parameter)
            objP = New Collection
            objP.Add(Parameter(intPos), "P")
            objP.Add(intPos - 1, "Nr")
            objPH.Add(objP, "P" & intPos)
        Next
        objT.Add(objPH, "PH")

        ' The Contains check already skips duplicates; the Try only guards the add and the maximum
        ' update.
        Try
            If Not objColReg.Contains(GetKey(Key)) Then
                objColReg.Add(objT, GetKey(Key))
            End If
            If UBound(Parameter) > intMaxAnzahlParameter Then
                intMaxAnzahlParameter = UBound(Parameter)
            End If

        Catch ex As Exception
            'Doppelte Vorgaben !!!
        End Try
    End Sub


    ''' <summary>
    ''' Late-bound read of the entry's "Value"; a key without a registry entry makes the Collection
    ''' lookup throw.
    ''' </summary>
    Private Function GetDefaultValue(ByVal Key As String) As String
        Return objColReg(Key).item("Value")
    End Function

    ''' <summary>
    ''' Must be called before the Cur* methods, because the cursor starts at 0 and index 0 is not
    ''' valid for a Collection.
    ''' </summary>
    Public Sub MoveFirst()
        intCurVorgabe = 1
    End Sub

    Public Sub MoveNext()
        intCurVorgabe = intCurVorgabe + 1
    End Sub

    ''' <summary>
    ''' True once the cursor passes the last entry; with 150 entries, the cursor value 151 ends the
    ''' walk.
    ''' </summary>
    Public Function EOF() As Boolean
        Return intCurVorgabe > objColReg.Count
    End Function

    ''' <summary>
    ''' Returns the full key such as "DRK_35_SDE", not the short number.
    ''' </summary>
    Public Function CurKey() As String
        Return objColReg(intCurVorgabe).item("Key")
    End Function

    ''' <summary>
    ''' Returns an empty string for the root "a" and for rows loaded from the table.
    ''' </summary>
    Public Function CurParentKey() As String
        Return objColReg(intCurVorgabe).item("ParentKey")
    End Function

    Public Function CurMenüBez() As String
        Return objColReg(intCurVorgabe).item("MenüBez")
    End Function

    ''' <summary>
    ''' Every registration here passes 0 or 1; only "aa" uses 1.
    ''' </summary>
    Public Function CurBildNr() As Integer
        Return objColReg(intCurVorgabe).item("BildNr")
    End Function

    Public Function CurValue() As String
        Return objColReg(intCurVorgabe).item("Value")
    End Function

    Public Function CurDescription() As String
        Return objColReg(intCurVorgabe).item("Desc")
    End Function

    ''' <summary>
    ''' Needs MoveFirstParameter first; a cursor outside 1 to the PH count makes the lookup of "P"
    ''' plus the cursor fail.
    ''' </summary>
    Public Function CurParameterNr() As Short
        Return objColReg(intCurVorgabe).item("PH").item("P" & intCurParameterVorgabe).item("Nr")
    End Function

    Public Function CurParameterValue() As String
        Return objColReg(intCurVorgabe).item("PH").item("P" & intCurParameterVorgabe).item("P")
    End Function

    Public Sub MoveFirstParameter()
        intCurParameterVorgabe = 1
    End Sub

    Public Sub MoveNextParameter()
        intCurParameterVorgabe = intCurParameterVorgabe + 1
    End Sub

    ''' <summary>
    ''' Checks the PH count of the current entry, so an entry without samples is at its end
    ''' immediately.
    ''' </summary>
    Public Function EOFParamater() As Boolean
        Return intCurParameterVorgabe > objColReg(intCurVorgabe).item("PH").count
    End Function
#End Region

    ''' <summary>
    ''' Keys 85 and 86 supply the text for the [BN_Text] placeholder, defaulting to "Netto" and
    ''' "Brutto".
    ''' </summary>
    Public Function NettoText() As String
        Return GetText("85")
    End Function

    Public Function BruttoText() As String
        Return GetText("86")
    End Function
End Class
