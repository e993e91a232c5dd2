Option Compare Text
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry

''' <summary>
''' Everything callable here is Shared except the LKZ property and the private single-argument
''' GetKey, which use the instance field. Option Compare Text at the top makes = string comparisons
''' in this class case-insensitive, so an LKZ of "sde" also counts as the standard set in
''' AddDrucktexteNodes.
''' </summary>
Public Class evrovanDruckStandardTexte
    ''' <summary>
    ''' Suffix for the instance GetKey. While it is Nothing, concatenation treats it as an empty
    ''' string, so keys end in a bare underscore such as "DRK_107_".
    ''' </summary>
    Private strLKZ As String
    Private objColReg As Collection
    ''' <summary>
    ''' Default for key 142, shared by the tree entry and Para35a_Text_ABRech_SchlussRech so that a
    ''' missing row yields the same text on both paths. Its placeholders use angle brackets, unlike
    ''' the {n} and [name] styles of the other texts.
    ''' </summary>
    Const cPara35TextLohnGesamt As String = "Die Lohnkosten vor Abzug der Abschlagsrechnungen betragen <Lohn_Brutto> €, darin enthaltene Mehrwertsteuer <Lohn_MwSt> €"

    Public Sub New()
        objColReg = New Collection
    End Sub

    ''' <summary>
    ''' Instance form of the key scheme. With LKZ set to "SDE", GetKey("107") gives "DRK_107_SDE",
    ''' the same string the Shared GetKey("SDE", "107") builds.
    ''' </summary>
    Private Function GetKey(ByVal strKey As String) As String
        Return "DRK_" & strKey & "_" & strLKZ
    End Function

    ''' <summary>
    ''' Setting this changes every key the instance GetKey builds afterwards.
    ''' </summary>
    Public Property LKZ() As String
        Get
            Return strLKZ
        End Get
        Set(ByVal Value As String)
            strLKZ = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns a root clsHierarchieSetting_Property through the clsHierarchieSetting return type.
    ''' AddErweiterteDruckoptionenNodes relies on receiving this Property instance, because it
    ''' assigns its parameter to a Property-typed variable.
    ''' </summary>
    Public Shared Function GetErweiterteDruckeinstellungen() As clsHierarchieSetting
        Dim objHSProperty As clsHierarchieSetting_Property = Nothing
        objHSProperty = New clsHierarchieSetting_Property(True, "", "Erweiterte Einstellungen", "", "", True, "")
        AddErweiterteDruckoptionenNodes(objHSProperty)
        Return objHSProperty
    End Function

    ''' <summary>
    ''' Returns the head of a NextNode chain: the SDE root with its text groups, followed by one
    ''' root for each further ID in Auftrag_StandardTexte. Unless TexteNichtPrüfen is True, the
    ''' stored SDE texts are checked and completed first. StandardDrucktextePrüfen passes True when
    ''' it calls back here, so the check is not entered again.
    ''' </summary>
    Public Shared Function GetDruckVorgabeTexte(Optional ByVal TexteNichtPrüfen As Boolean = False) As clsHierarchieSetting
        Dim MainNodeCh As clsHierarchieSetting = New clsHierarchieSetting(True, "", "SDE - quatero Standard", "", "")
        Dim MainNode As clsHierarchieSetting = Nothing, CustomNode As clsHierarchieSetting, LKZLoopNode As clsHierarchieSetting = Nothing
        If (TexteNichtPrüfen = False) Then
            StandardDrucktextePrüfen()
        End If
        ' Pass 1 must run before pass 2. It fills the SDE root and makes it the chain tail, and
        ' pass 2 dereferences that tail when it attaches the first custom set.
        For LKZLoop As Integer = 1 To 2
            Dim LabelDS As DataSet, DatenRow As DataRow
            If (LKZLoop = 2) Then
                ' Every row except SDE becomes its own root. When there are no such rows, the
                ' chain ends at the SDE node and NextNode is never set.
                LabelDS = SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu, "SELECT * FROM Auftrag_StandardTexte WHERE ID <> 'SDE'")
                For Each DatenRow In LabelDS.Tables(0).Rows
                    ' The node key is the bare ID and the caption is the ID, a space and
                    ' Bezeichnung; for example, ID "X1" with Bezeichnung "Sonder" gives "X1
                    ' Sonder".
                    CustomNode = New clsHierarchieSetting(True, DatenRow("ID"), DatenRow("ID") & " " & DatenRow("Bezeichnung"), "", "")
                    ' Links the new node behind the current tail and then advances the tail, so
                    ' the custom sets follow SDE in the order the query returns them.
                    LKZLoopNode.NextNode = CustomNode
                    LKZLoopNode = CustomNode
                    ' Each custom set gets the full group tree built from its own rows. Keys it
                    ' lacks are inserted with the literal built-in defaults, not with the values
                    ' stored for SDE.
                    AddDrucktexteNodes(DatenRow("ID"), CustomNode)
                Next
            Else
                ' The SDE groups hang directly under the root created above, not under a separate
                ' child node.
                AddDrucktexteNodes("SDE", MainNodeCh)
                LKZLoopNode = MainNodeCh
            End If
        Next
        ' Only the head is returned. Callers reach the custom sets through NextNode, not through
        ' Nodes.
        Return MainNodeCh
    End Function
    ''' <summary>
    ''' Reads the heading template for an inserted delivery note (key 133) straight from the table.
    ''' With no row, it returns the same default that AddDrucktexteNodes would store, and it inserts
    ''' nothing.
    ''' </summary>
    Public Shared Function GetLieferscheinEinfügenÜberschrift(ByVal UseLKZ As String) As String
        Dim DSTemp As DataTable, LSEinfügenUeberschrit As String = "Lieferschein {0} vom {1}"
        ' For UseLKZ "SDE" this filters on Feldname='DRK_133_SDE'. Single quotes are doubled so
        ' the key stays one SQL literal. This OpenDataset overload takes no connection argument,
        ' unlike the other queries here.
        DSTemp = SqlConnect.OpenDataset("SELECT * FROM Auftrag_StandardTexte_Details WHERE Feldname='" & Replace(GetKey(UseLKZ, "133"), "'", "''") & "'").Tables(0)
        If DSTemp.Rows.Count > 0 Then
            ' If the key is stored more than once, only the first returned row is used.
            LSEinfügenUeberschrit = DSTemp.Rows(0)("Wert")
        End If
        Return LSEinfügenUeberschrit
    End Function
    ''' <summary>
    ''' {0} receives LSNr and {1} the date as a two-digit day, a two-digit month and a four-digit
    ''' year separated by dots, so LSNr "17" with the default template gives "Lieferschein 17 vom "
    ''' followed by that date. A stored template that refers to {2} or higher makes String.Format
    ''' throw a FormatException.
    ''' </summary>
    Public Shared Function Format_LieferscheinEingefügtÜberschrift(ByVal UseLKZ As String, ByVal LSNr As String, ByVal LSDatum As Date) As String
        Return String.Format(GetLieferscheinEinfügenÜberschrift(UseLKZ), LSNr, Format(LSDatum, "dd.MM.yyyy"))
    End Function

    ''' <summary>
    ''' Shared key scheme DRK_&lt;ID&gt;_&lt;LKZ&gt;; for example, GetKey("SDE", "107") returns
    ''' "DRK_107_SDE". The LIKE filters in this class and the Mid offset in GetZahlToTextCollection
    ''' depend on this exact layout.
    ''' </summary>
    Private Shared Function GetKey(ByVal LKZ As String, ByVal ID As String) As String
        Return "DRK_" & ID & "_" & LKZ
    End Function
    ''' <summary>
    ''' Lookup used while building the tree. Col holds the rows already loaded by
    ''' AddDrucktexteNodes, keyed by "K" plus the full key. A hit returns the stored text. A miss
    ''' inserts AKey with DefaultWert into Auftrag_StandardTexte_Details and returns the default, so
    ''' the next load finds the row.
    ''' </summary>
    Public Shared Function GetStandardText(ByVal Col As Collection, ByVal AKey As String, ByVal DefaultWert As String) As String
        Dim strTexte As String
        Try
            ' The "K" prefix matches the keys AddDrucktexteNodes adds to the Collection, and
            ' Collection key lookups ignore case.
            If Col.Contains("K" & AKey) = True Then
                strTexte = Col("K" & AKey)
            Else
                ' Example: when "DRK_107_SDE" is absent, a row with Feldname DRK_107_SDE and Wert
                ' dd.MM.yyyy is written, and "dd.MM.yyyy" is returned to the caller.
                SqlConnect.RunSql("INSERT INTO Auftrag_StandardTexte_Details(Feldname, Wert) VALUES('" & Replace(AKey, "'", "''") & "','" & Replace(DefaultWert, "'", "''") & "')")
                strTexte = DefaultWert
            End If
        Catch ex As Exception
            ' Any exception during the lookup takes the same insert-and-default path, so the
            ' caller gets the default unless this insert itself throws.
            SqlConnect.RunSql("INSERT INTO Auftrag_StandardTexte_Details(Feldname, Wert) VALUES('" & Replace(AKey, "'", "''") & "','" & Replace(DefaultWert, "'", "''") & "')")
            strTexte = DefaultWert
        End Try
        Return strTexte
    End Function

    ''' <summary>
    ''' Read-only lookup with an empty default. A missing key yields "", and, unlike the Collection
    ''' overload, nothing is inserted.
    ''' </summary>
    Public Shared Function GetStandardText(ByVal LKZ As String, ByVal ID As String) As String
        Return GetStandardText(LKZ, ID, "")
    End Function

    ''' <summary>
    ''' Queries exactly one key, DRK_&lt;ID&gt;_&lt;LKZ&gt;, per call through GetSqlCon. The first
    ''' returned row wins when the key is duplicated, and without a row DefaultWert is returned
    ''' unchanged.
    ''' </summary>
    Public Shared Function GetStandardText(ByVal LKZ As String, ByVal ID As String, ByVal DefaultWert As String) As String
        Dim DSTemp As DataTable

        DSTemp = SqlConnect.OpenDataset(SqlConnect.GetSqlCon, "SELECT * FROM Auftrag_StandardTexte_Details WHERE Feldname = '" & Replace(GetKey(LKZ, ID), "'", "''") & "'").Tables(0)
        If (DSTemp.Rows.Count > 0) Then
            Return DSTemp.Rows(0)("Wert")
        Else
            Return DefaultWert
        End If
    End Function

    ''' <summary>
    ''' Completes the SDE set when it looks incomplete. It counts the stored SDE rows and, if the
    ''' count is below AnzahlDrucktexteDetails, makes sure the SDE master row exists and rebuilds
    ''' every tree, which lets GetStandardText insert each missing default.
    ''' </summary>
    Public Shared Sub StandardDrucktextePrüfen()
        Dim DSTemp As DataSet, cmdTest As New SqlClient.SqlCommand
        ' In LIKE, _ matches any single character and % any run, so this pattern matches every
        ' DRK_<id>_SDE key that GetKey produces.
        DSTemp = SqlConnect.OpenDataset(SqlConnect.GetSqlCon, "SELECT * FROM Auftrag_StandardTexte_Details WHERE Feldname LIKE 'DRK_%_SDE'")
        ' When the count is at or above the threshold, nothing is written and the method returns
        ' after this single query.
        If (DSTemp.Tables(0).Rows.Count < AnzahlDrucktexteDetails()) Then
            DSTemp = Nothing
            cmdTest.Connection = SqlConnect.GetSqlCon
            cmdTest.CommandType = CommandType.Text
            ' Registers SDE in Auftrag_StandardTexte, the table whose other rows
            ' GetDruckVorgabeTexte turns into custom sets. Its own query there excludes SDE again.
            cmdTest.CommandText = "INSERT INTO Auftrag_StandardTexte (ID,Bezeichnung) VALUES('SDE','quatero - Standard')"
            Try
                ' Every exception here is swallowed, so the rebuild below runs whether or not this
                ' insert succeeded.
                cmdTest.ExecuteNonQuery()
            Catch ex As Exception
                'Nur Anlegen des DS
            End Try
            cmdTest = Nothing
            ' Called only for its side effect of inserting missing defaults, and the returned tree
            ' is discarded. True keeps it from calling this method again. Because it also walks
            ' every custom set, their missing keys are inserted too.
            GetDruckVorgabeTexte(True)
        End If
    End Sub

    ''' <summary>
    ''' Builds the complete group tree for one LKZ under AddToNode. It loads that LKZ's rows into a
    ''' Collection once, then asks GetStandardText for each entry's stored or default value, so a
    ''' single call both renders and completes the set.
    ''' </summary>
    Private Shared Sub AddDrucktexteNodes(ByVal LKZ As String, ByVal AddToNode As clsHierarchieSetting)
        ' CurNode is only another reference to AddToNode, so every top-level group ends up
        ' directly under the caller's node.
        Dim CurNode As clsHierarchieSetting = AddToNode, NewNode As clsHierarchieSetting, SubNode As clsHierarchieSetting
        Dim DSTemp As DataSet, DatenRow As DataRow, ColTexte As New Collection
        ' True only for the standard set. It is the first constructor argument of nearly every
        ' leaf, so SDE leaves and custom-set leaves differ in that flag, while most group nodes
        ' pass a literal True.
        Dim SDECols As Boolean = (LKZ = "SDE")
        ' Texte des jeweiligen LKZ einlesen
        DSTemp = SqlConnect.OpenDataset(SqlConnect.GetSqlCon, "SELECT * FROM Auftrag_StandardTexte_Details WHERE Feldname LIKE 'DRK_%_" & Replace(LKZ, "'", "''") & "'")
        For Each DatenRow In DSTemp.Tables(0).Rows
            ' Collection.Add throws on a duplicate key, so this check keeps only the first row
            ' seen for a Feldname and skips later duplicates.
            If ColTexte.Contains("K" & DatenRow("Feldname").ToString) = False Then
                ColTexte.Add(DatenRow("Wert").ToString, "K" & DatenRow("Feldname").ToString)
            End If
        Next
        ' Allgemeines
        NewNode = New clsHierarchieSetting(True, "", "Allgemein", "", "")
        ' - Format - Datum
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "107"), "Formatierung - Datum", GetStandardText(ColTexte, GetKey(LKZ, "107"), "dd.MM.yyyy"), "Wie sollen Datumswerte ausgegeben werden?"))
        ' GAEB
        NewNode = New clsHierarchieSetting(True, "", "GAEB", "", "")
        ' Each leaf receives the flag, its DRK key, a caption, the stored-or-default text from
        ' GetStandardText, and a help text. The key is built twice per line, and both calls must
        ' use the same ID, or the displayed value and the stored key will disagree.
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "01"), "Einleitung einer Ausführungsbeschreibung", GetStandardText(ColTexte, GetKey(LKZ, "01"), "*** Ausführung gemäß Ausführungsbeschreibung {0}"), "Ausgabe des einleitenden Textes für Ausführungsbeschreibungen " & vbNewLine & "{0}=Nummer der Ausführungsbeschreibung"))
        ' The default spans two lines: the number at {0}, then vbNewLine, then the description at
        ' {1}.
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "12"), "gemäß einer Ausführungsbeschreibung", GetStandardText(ColTexte, GetKey(LKZ, "12"), "*** Ausführungsbeschreibung {0}" & vbNewLine & "{1}"), "Ausgabe des einleitenden Textes für Ausführungsbeschreibungen " & vbNewLine & "{0}=Nummer der Ausführungsbeschreibung, {1}=Bezeichnung der Ausführungsbeschreibung"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "61"), "Einleitung einer Bezugsbeschreibung", GetStandardText(ColTexte, GetKey(LKZ, "61"), "*** Bezugsbeschreibung" & vbNewLine), "Ausgabe des einleitenden Textes für Bezugsbeschreibungen"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "62"), "Einleitung einer Wiederholungsbeschreibung", GetStandardText(ColTexte, GetKey(LKZ, "62"), "*** Wiederholungsbeschreibung zu {0}, jedoch" & vbNewLine), "Ausgabe des einleitenden Textes für eine Wiederholungsbeschreibung " & vbNewLine & "{0}=OZ der Bezugsbeschreibung"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "71"), "Einleitung einer Bedarfsposition ohne Gesamtpreis", GetStandardText(ColTexte, GetKey(LKZ, "71"), "*** Bedarfsposition ohne GB"), "Ausgabe des einleitenden Textes für eine Eventualposition"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "72"), "Einleitung einer Bedarfsposition mit Gesamtpreis", GetStandardText(ColTexte, GetKey(LKZ, "72"), "*** Bedarfsposition mit GB"), "Ausgabe des einleitenden Textes für eine Eventualposition"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "73"), "Einleitung eines Grundbereichs", GetStandardText(ColTexte, GetKey(LKZ, "73"), "*** Grundbereich"), "Ausgabe des einleitenden Textes für einen Grundbereich"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "74"), "Einleitung einer Grundposition", GetStandardText(ColTexte, GetKey(LKZ, "74"), "*** Grundposition"), "Ausgabe des einleitenden Textes für eine Grundposition"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "75"), "Einleitung einer alternativen Hierarchiestufe", GetStandardText(ColTexte, GetKey(LKZ, "75"), "*** Alternativbereich"), "Ausgabe des einleitenden Textes für eine alternative Hierarchiestufe"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "76"), "Einleitung einer Alternativposition", GetStandardText(ColTexte, GetKey(LKZ, "76"), "*** Alternativposition"), "Ausgabe des einleitenden Textes für eine Alternativposition"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "78"), "Einleitung einer Leitbeschreibung", GetStandardText(ColTexte, GetKey(LKZ, "78"), "*** Leitbeschreibung" & vbNewLine), "Ausgabe des einleitenden Textes für eine Leitbeschreibungsposition"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "79"), "Einleitung einer Unterbeschreibung", GetStandardText(ColTexte, GetKey(LKZ, "79"), "*** Unterbeschreibung {0}" & vbNewLine), "Ausgabe des einleitenden Textes für eine Unterbeschreibungsposition" & vbNewLine & "{0} LfdNr. der Unterbeschreibung"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "80"), "Einleitung einer Zuschlagsposition", GetStandardText(ColTexte, GetKey(LKZ, "80"), "*** Zuschlagsposition" & vbNewLine), "Ausgabe des einleitenden Textes für eine Zuschlagsposition"))
        ' The trailing vbNewLine in the default puts anything printed after the marker onto the
        ' next line.
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "34"), "Nachtragsmarkierung", GetStandardText(ColTexte, GetKey(LKZ, "34"), "Nachtrag {0}" & vbNewLine), "Wenn es sich um eine Nachtragsposition oder eine Hierarchiestufe handelt, wird als erste Zeile der Position die Nachtragskennung im hier angegebenen Format ausgegeben." & vbNewLine & vbNewLine & "{0}=Nachtragskennung"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "25"), "Überschrift Hierarchiezusammenstellung", GetStandardText(ColTexte, GetKey(LKZ, "25"), "{0} - Hierarchiezusammenstellung"), "Überschrift einer Hierarchiezusammenstellung" & vbNewLine & "{0}=Bezeichnung der Hierarchiestufe"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "26"), "Überschrift Gesamt Hierarchiezusammenstellung", GetStandardText(ColTexte, GetKey(LKZ, "26"), "Gesamt - Zusammenstellung"), "Überschrift für die Gesamthierarchiezusammenstellung"))
        ' The default uses only {1}, so the summary line shows the level's name and not its OZ,
        ' although the help text lists {0} as available.
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "27"), "Hierarchiesummenzeile", GetStandardText(ColTexte, GetKey(LKZ, "27"), "{1}"), "Bezeichnung einer Hierarchiesumme {0}=OZ, {1}=Bezeichnung der Hierarchie"))
        ' GAEB is the first group attached to the LKZ root, and the groups appear in the order
        ' they are added.
        CurNode.Nodes.Add(NewNode)

        ' Standard Texte die in Positionen ausgegeben werden
        NewNode = New clsHierarchieSetting(True, "", "Positionen Ausgabetexte", "", "")
        ' - Bestell und Artikelnummer
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "13"), "Bestellnummer+Artikelnummer", GetStandardText(ColTexte, GetKey(LKZ, "13"), "[TextBestellNummer][TextArtikelNummer]" & vbNewLine), "Text für die kombinierte Ausgabe der Bestell- und Artikelnummer."))
        ' The combined defaults reference the [TextBestellNummer] and [TextArtikelNummer]
        ' placeholders, whose own formats are keys 05 and 06 below. The four variants 13 to 16
        ' differ only in order and in which part they include.
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "14"), "Artikelnummer+Bestellnummer", GetStandardText(ColTexte, GetKey(LKZ, "14"), "[TextArtikelNummer][TextBestellNummer]" & vbNewLine), "Text für die kombinierte Ausgabe der Artikel- und Bestellnummer."))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "15"), "nur Bestellnummer", GetStandardText(ColTexte, GetKey(LKZ, "15"), "[TextBestellNummer]" & vbNewLine), "Text für die Ausgabe der Bestellnummer"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "16"), "nur Artikelnummer", GetStandardText(ColTexte, GetKey(LKZ, "16"), "[TextArtikelNummer]" & vbNewLine), "Text für die Ausgabe der Artikelnummer"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "05"), "Bestellnummerausgabe", GetStandardText(ColTexte, GetKey(LKZ, "05"), "Best-Nr: {0}"), "Ergibt den Wert für den Platzhalter [TextBestellNummer] {0}=Bestellnummer"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "06"), "Artikelnummerausgabe", GetStandardText(ColTexte, GetKey(LKZ, "06"), "Art-Nr: {0}"), "Ergibt den Wert für den Platzhalter [TextArtikelNummer] {0}=Artikelnummer"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "07"), "RALDEREL-Nummerausgabe", GetStandardText(ColTexte, GetKey(LKZ, "07"), "RALDEREL-Nr: {0}"), "Format für die Ausgabe einer RALDEREL-Nummer {0}=RALDEREL Nummer"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "17"), "STLB Nummer", GetStandardText(ColTexte, GetKey(LKZ, "17"), "StLB-Nr {0}"), "Format für die Ausgabe einer STLB-Nummer {0}=STLB Nummer"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "02"), "alternative Position", GetStandardText(ColTexte, GetKey(LKZ, "02"), "Alternativ"), "Ausgabetext des Gesamtpreises bei alternativen Positionen"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "03"), "eventuale Position", GetStandardText(ColTexte, GetKey(LKZ, "03"), "Eventual"), "Ausgabetext des Gesamtpreises bei eventual Positionen"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "04"), "Position ohne Berechnung", GetStandardText(ColTexte, GetKey(LKZ, "04"), "o.Berechnung"), "Ausgabetext des Gesamtpreises bei Positionen ohne Berechnung"))
        ' Keys 140 and 141 hold unit labels, not format strings.
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "140"), "Mengeneinheit Stundenlohn", GetStandardText(ColTexte, GetKey(LKZ, "140"), "Std"), "Mengeneinheit für Stundenlohnpositionen"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "141"), "Mengeneinheit Arbeitswert", GetStandardText(ColTexte, GetKey(LKZ, "141"), "AW"), "Mengeneinheit für Arbeitswertpositionen"))
        CurNode.Nodes.Add(NewNode)

        ' This group is attached before its children are added. Because Nodes holds the object
        ' itself, entries added afterwards still appear under it.
        NewNode = New clsHierarchieSetting(True, "", "Positionen", "", "")
        CurNode.Nodes.Add(NewNode)
        ' - Lohnminuten
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "10"), "Ausgabe Anzahl Lohnminuten", GetStandardText(ColTexte, GetKey(LKZ, "10"), "Lohn:   {0} Minuten"), "Format für die Ausgabe des Lohnanteils {0}=Anzahl Lohnminuten"))
        ' - Arbeitswerte
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "136"), "Ausgabe Anzahl Arbeitswerte", GetStandardText(ColTexte, GetKey(LKZ, "136"), "Arbeitswerte:   {0}"), "Format für die Ausgabe der Arbeitswerte {0}=Anzahl Arbeitswerte"))
        ' Zu und Abschlagstexte
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "37"), "Abschlag pro Position", GetStandardText(ColTexte, GetKey(LKZ, "37"), "{0}{3} - {1}% Abschlag = {2}{3}"), "Welcher Text soll bei einem angegebenen Abschlag ausgegeben werden {0}=Einzelpreis, {1}=%Abschlag, {2}=Einzelpreis incl. Abschlag, {3}=Druckwährung, {4}=Abzugbetrag mit Vorzeichen, {5}=Abzugbetrag ohne Vorzeichen"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "38"), "Zuschlag pro Position", GetStandardText(ColTexte, GetKey(LKZ, "38"), "{0}{3} + {1}% Zuschlag = {2}{3}"), "Welcher Text soll bei einem angegebenen Zuschlag ausgegeben werden{0}=Einzelpreis, {1}=%Abschlag, {2}=Einzelpreis incl. Zuschlag, {3}=Druckwährung, {4}=Zuschlagbetrag"))
        ' Read as a .NET custom numeric format, 12.5 gives "12.50" and 1234.5 gives "1,234.50"
        ' with invariant separators. The active culture decides the actual group and decimal
        ' characters.
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "39"), "Format des Prozentsatzes eines Zu-/Abschlags", GetStandardText(ColTexte, GetKey(LKZ, "39"), "#,##0.00"), "Wie soll die Prozentzahl eines Zu-/Abschlags formatiert werden"))
        ' Summenzeile
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "28"), "Summenzeile", GetStandardText(ColTexte, GetKey(LKZ, "28"), "Summe {0}"), "Format für die Ausgabe einer Summe. {0}=OZ der Summenzeile"))
        ' Mengenformat
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "29"), "Mengenformat", GetStandardText(ColTexte, GetKey(LKZ, "29"), "#,##0.00#"), "Format für die Ausgabe von Mengen ohne Einheit!"))
        ' Zuschlagtexte
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "30"), "Zuschlagtext", GetStandardText(ColTexte, GetKey(LKZ, "30"), VorgabeStr.GetVorgabewert("Auftr_ZuschlagBez", "") & " von {0} bis {1} auf {2}"), "Ausgabetext für Zuschläge. {0}=VonOZ, {1}=BisOZ, {2}=Währung, {3}=VonLfdNr, {4}=BisLfdNr"))
        ' Abschlagtexte
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "33"), "Abschlagtext", GetStandardText(ColTexte, GetKey(LKZ, "33"), VorgabeStr.GetVorgabewert("Auftr_AbschlagBez", "") & " von {0} bis {1} auf {2}"), "Ausgabetext für Abschläge. {0}=VonOZ, {1}=BisOZ, {2}=Währung, {3}=VonLfdNr, {4}=BisLfdNr"))
        ' fehlende Hierarchiestufen
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "31"), "Überschrift - unbelegte Hierarchiestufe", GetStandardText(ColTexte, GetKey(LKZ, "31"), "unbelegte{0} {1}"), "Überschrift für fehlende Hierarchiestufen" & vbNewLine & "{0}=s bei Los und r sonst {1}=Bezeichnung der Hierarchiestufe"))
        ' Format für Währungsbeträge als Text
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "18"), "Format Währungsbeträge", GetStandardText(ColTexte, GetKey(LKZ, "18"), "#,##0.00"), "Format für die Ausgabe von Währungsbeträgen ohne Währungskennzeichen!"))
        ' Überschrift - eingefügter Lieferschein
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "133"), "Überschrift - eingefügter Lieferschein", GetStandardText(ColTexte, GetKey(LKZ, "133"), "Lieferschein {0} vom {1}"), "verfügbare Platzhalter: {0}=LSNr, {1}=Lieferscheindatum"))
        ' Ausgabetexte für Materialbedarfsliste
        SubNode = New clsHierarchieSetting(True, "", "Materialbedarf - Ausgabeformate", "", "")
        ' Ausgabe Lohnformat
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "08"), "Ausgabe Lohn einzel", GetStandardText(ColTexte, GetKey(LKZ, "08"), "Lohn einzel :   {0} Minuten"), "Format für die Ausgabe der einzel Lohnminuten einer Position wenn mehr als ein Stück angeboten werden {0}=Anzahl Lohnminuten"))
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "09"), "Ausgabe Lohn gesamt", GetStandardText(ColTexte, GetKey(LKZ, "09"), "Lohn gesamt :   {0} Minuten"), "Format für die Ausgabe der gesamt Lohnminuten einer Position wenn mehr als ein Stück angeboten werden {0}=Anzahl Lohnminuten"))
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "137"), "Ausgabe Arbeitswert einzel", GetStandardText(ColTexte, GetKey(LKZ, "137"), "Arbeitswert einzel :   {0} Minuten"), "Format für die Ausgabe der einzel Lohnminuten einer Position wenn mehr als ein Stück angeboten werden {0}=Anzahl Arbeitswerte"))
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "138"), "Ausgabe Arbeitswert gesamt", GetStandardText(ColTexte, GetKey(LKZ, "138"), "Arbeitswerte gesamt :   {0} Minuten"), "Format für die Ausgabe der gesamt Arbeitswerte einer Position wenn mehr als ein Stück angeboten werden {0}=Anzahl Arbeitswerte"))
        ' Key 42 is the single-piece variant of the labour output, while keys 08 and 09 above
        ' cover quantities above one.
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "42"), "Ausgabe Lohn", GetStandardText(ColTexte, GetKey(LKZ, "42"), "Lohn: {0} Minuten"), "Format für die Ausgabe der Lohnminuten einer Position wenn nur ein Stück angeboten wird {0}=Anzahl Lohnminuten"))
        ' Read as a .NET custom numeric format, this keeps one decimal place: 1234.56 becomes
        ' "1,234.6" and 0.04 becomes "0.0" with invariant separators. Key 139 uses the same
        ' default for Arbeitswerte.
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "43"), "Lohnminuten - Mengenformat", GetStandardText(ColTexte, GetKey(LKZ, "43"), "#,#0.0"), "Format für die Ausgabe von Lohnminuten"))
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "139"), "Arbeitswert - Mengenformat", GetStandardText(ColTexte, GetKey(LKZ, "139"), "#,#0.0"), "Format für die Ausgabe von Arbeitswerten"))
        ' Einzelpreisausgabe
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "40"), "Einzelpreisausgabe", GetStandardText(ColTexte, GetKey(LKZ, "40"), "......................"), "Was soll im Fall einer Materialbedarfsliste als Preis ausgegeben werden"))
        ' Gesamtpreisausgabe
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "41"), "Gesamtpreisausgabe", GetStandardText(ColTexte, GetKey(LKZ, "41"), "......................"), "Was soll im Fall einer Materialbedarfsliste als Preis ausgegeben werden"))
        ' Lohnausgabe bei MBL
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "44"), "Ausgabe Lohn für gesamten Ausdruck", GetStandardText(ColTexte, GetKey(LKZ, "44"), "Lohn über alles : {0} Minuten"), "Ausgabe der gesamten Lohnminuten des Auftrag"))
        ' The Materialbedarf subgroup hangs under the Positionen group, not directly under the LKZ
        ' root.
        NewNode.Nodes.Add(SubNode)
        ' Blanketttexte
        SubNode = New clsHierarchieSetting(SDECols, "", "Druck von Blankett", "", "")
        ' Einzelpreisausgabe
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "35"), "Einzelpreisausgabe", GetStandardText(ColTexte, GetKey(LKZ, "35"), "......................"), "Was soll im Fall von Blankett als Preis ausgegeben werden"))
        ' Gesamtpreisausgabe
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "36"), "Gesamtpreisausgabe", GetStandardText(ColTexte, GetKey(LKZ, "36"), "......................"), "Was soll im Fall von Blankett als Preis ausgegeben werden"))
        ' Lohn und Material
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "63"), "Ausgabe Lohn und Material", GetStandardText(ColTexte, GetKey(LKZ, "63"), "Material :  ..................   Lohn :  .................."), "Text der ausgegeben werden soll wenn Lohn und Material vorhanden sind"))
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "64"), "Ausgabe Lohn", GetStandardText(ColTexte, GetKey(LKZ, "64"), "Lohn :  .................."), "Text der ausgegeben werden soll wenn nur Lohn vorhanden ist"))
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "65"), "Ausgabe Material", GetStandardText(ColTexte, GetKey(LKZ, "65"), "Material :  .................."), "Text der ausgegeben werden soll wenn nur Material vorhanden ist"))
        ' Soll Zu-/Abschlag auch als Menge ausgegeben werden
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "66"), "Mengenangabe Zu-/Abschlag", GetStandardText(ColTexte, GetKey(LKZ, "66"), "......."), "Text der als Menge beim Ausdruck eines Blanketts ausgegeben werden soll"))
        ' Ausgabetext der Zu-Abschläge
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "81"), "Abschlag pro Position", GetStandardText(ColTexte, GetKey(LKZ, "81"), "..........% Abschlag = .............{0}"), "Welcher Text soll bei einem angegebenen Abschlag ausgegeben werden {0}=Druckwährung"))
        ' Blankett counterparts of keys 37 and 38. The percentage and amount are dotted blanks,
        ' and only {0}, the print currency, is filled.
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "82"), "Zuschlag pro Position", GetStandardText(ColTexte, GetKey(LKZ, "82"), "..........% Zuschlag = .............{0}"), "Welcher Text soll bei einem angegebenen Zuschlag ausgegeben werden {0}=Druckwährung"))

        ' Attaches the Blankett subgroup, which, unlike its sibling subgroups, is created with
        ' SDECols instead of True as its flag.
        NewNode.Nodes.Add(SubNode)
        ' Ausgabetexte für Lieferscheine ohne Preisausgabe
        SubNode = New clsHierarchieSetting(True, "", "Druck von Lieferschein ohne Preiseausgabe", "", "")
        ' Einzelpreisausgabe
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "56"), "Einzelpreisausgabe", GetStandardText(ColTexte, GetKey(LKZ, "56"), "......................"), "Was soll im Fall eines Lieferscheins als Preis ausgegeben werden"))
        ' Gesamtpreisausgabe
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "57"), "Gesamtpreisausgabe", GetStandardText(ColTexte, GetKey(LKZ, "57"), "......................"), "Was soll im Fall eines Lieferscheins als Preis ausgegeben werden"))

        ' Third and last subgroup of Positionen, holding the price placeholders for delivery notes
        ' printed without prices.
        NewNode.Nodes.Add(SubNode)

        ' Texte für liefern / montieren
        NewNode = New clsHierarchieSetting(True, "", "Positionen - liefern / montieren Texte", "", "")
        ' normale Positionen
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "19"), "liefern Text", GetStandardText(ColTexte, GetKey(LKZ, "19"), "liefern"), "Text für nur liefern einer Position"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "20"), "montieren Text", GetStandardText(ColTexte, GetKey(LKZ, "20"), "montieren"), "Text für die Montage einer Position"))
        ' abgerechnete Positionen
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "21"), "geliefert Text", GetStandardText(ColTexte, GetKey(LKZ, "21"), "geliefert"), "Text für die Montage einer Position"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "22"), "montiert Text", GetStandardText(ColTexte, GetKey(LKZ, "22"), "montiert"), "Text für die Montage einer Position"))
        ' liefern und montieren
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "23"), "liefern und montieren Text", GetStandardText(ColTexte, GetKey(LKZ, "23"), "liefern und montieren"), "Text für die Lieferung und Montage einer Position"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "24"), "geliefert und montiert Text", GetStandardText(ColTexte, GetKey(LKZ, "24"), "geliefert und montiert"), "Text für die Lieferung und Montage einer Position"))

        ' This group is attached only after its six entries are added, which gives the same tree
        ' as attaching it first.
        CurNode.Nodes.Add(NewNode)


        ' Zwischensummen
        NewNode = New clsHierarchieSetting(True, "", "Zwischensummen", "", "")
        ' The default fills {0}, {1}, {2} and {5} but leaves {3} and {4} unused. Per the help
        ' text, {5} is the restriction text that keys 58 to 60 below supply.
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "32"), "Text Zwischensumme", GetStandardText(ColTexte, GetKey(LKZ, "32"), "Zwischensumme {5} von {0} bis {1} auf {2}"), "Ausgabetext für Zwischensummen." & vbNewLine & "{0}=VonOZ, {1}=BisOZ" & vbNewLine & "{2}=Währung" & vbNewLine & "{3}=VonLfdNr" & vbNewLine & "{4}=BisLfdNr" & vbNewLine & "{5}=Text für Material bzw. Lohn falls auf einen Teil begrenzt wurde"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "58"), "Text Material", GetStandardText(ColTexte, GetKey(LKZ, "58"), "Material"), "Bezeichnung für die Materialsumme bei Zwischensummen"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "59"), "Text Lohn", GetStandardText(ColTexte, GetKey(LKZ, "59"), "Lohn"), "Text für die Lohnsumme bei Zwischensummen"))
        ' Empty default, so GetStandardText stores and returns an empty Wert for key 60 when the
        ' row is absent.
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "60"), "Text Material und Lohn", GetStandardText(ColTexte, GetKey(LKZ, "60"), ""), "Text für Lohn und Material bei Zwischensummen wenn die Summe über beide Anteile gebildet wird"))
        CurNode.Nodes.Add(NewNode)


        ' Hierarchiestufenbezeichnungen
        NewNode = New clsHierarchieSetting(True, "", "Hierarchiestufenbezeichnungen", "", "")
        ' Keys 51 to 55 name hierarchy levels one to five in that order, and each default equals
        ' its caption.
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "51"), "Titel", GetStandardText(ColTexte, GetKey(LKZ, "51"), "Titel"), "erste Hierarchiestufe"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "52"), "Los", GetStandardText(ColTexte, GetKey(LKZ, "52"), "Los"), "zweite Hierarchiestufe"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "53"), "Abschnitt", GetStandardText(ColTexte, GetKey(LKZ, "53"), "Abschnitt"), "dritte Hierarchiestufe"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "54"), "Hauptabschnitt", GetStandardText(ColTexte, GetKey(LKZ, "54"), "Hauptabschnitt"), "vierte Hierarchiestufe"))
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "55"), "Hauptabschnitt", GetStandardText(ColTexte, GetKey(LKZ, "55"), "Hauptabschnitt"), "fünfte Hierarchiestufe"))
        CurNode.Nodes.Add(NewNode)

        ' Rechnungsabschluß
        NewNode = New clsHierarchieSetting(True, "", "Rechnungsabschluß", "", "")
        ' SubNode is created before NewNode is attached, and both are linked before any leaf is
        ' added. Nodes are added by reference, so the order of attachment does not change the
        ' resulting tree.
        SubNode = New clsHierarchieSetting(True, "", "Rechnung inkl. Mehrwertsteuer", "", "")
        CurNode.Nodes.Add(NewNode)
        NewNode.Nodes.Add(SubNode)

        ' Endbetrag incl. MWST
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "70"), "Endbetrag", GetStandardText(ColTexte, GetKey(LKZ, "70"), "Endbetrag inkl. [MWSTSatz%] MWSt = [MWSTBetrag] [Druckwährung]"), "verfügbare Platzhalter: [BruttoBetrag],[NettoBetrag],[MWSTBetrag],[MWSTSatz%],[Druckwährung]"))
        ' MWST Prozentsatz Formatieren
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "83"), "MWST Prozentsatz", GetStandardText(ColTexte, GetKey(LKZ, "83"), "0.00 %"), "Formatierung des Mehrsteuerprozensatzes"))
        ' In a .NET custom format, % multiplies by 100. So 0.125 with "0.0 %" gives "12.5 %", and
        ' a rate of 0.19 with the "0.00 %" of key 83 above gives "19.00 %" (invariant separators).
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "84"), "Menge als Prozentzahl", GetStandardText(ColTexte, GetKey(LKZ, "84"), "0.0 %"), "Ausgabe der Menge als Prozentzahl"))

        ' AB Rechnungen Zahlungsübersicht
        SubNode = New clsHierarchieSetting(True, "", "Abzug von Abschlagsrechnungen", "", "")
        ' Second subgroup under Rechnungsabschluß, holding the entries under the caption "Abzug
        ' von Abschlagsrechnungen". It is attached first and filled afterwards.
        NewNode.Nodes.Add(SubNode)
        ' Netto
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "85"), "Nettobetrag Text für Platzhalter [BN_Text]", GetStandardText(ColTexte, GetKey(LKZ, "85"), "Netto"), ""))
        ' Brutto
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "86"), "Bruttobetrag Text für Platzhalter [BN_Text]", GetStandardText(ColTexte, GetKey(LKZ, "86"), "Brutto"), ""))
        ' Zwischensumme vor Abzug
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "120"), "Netto Rechnungssumme vor Abzug der Abschlagsrechnungen", GetStandardText(ColTexte, GetKey(LKZ, "120"), "Zwischensumme"), ""))
        ' Zwischensumme vor Abzug
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "121"), "Brutto Rechnungssumme vor Abzug der Abschlagsrechnungen", GetStandardText(ColTexte, GetKey(LKZ, "121"), "Zwischensumme"), ""))
        ' Leerzeilen gefolgt von einleitendem Text
        SubNode.Nodes.Add(New clsHierarchieSetting(False, GetKey(LKZ, "123"), "Leerzeilen vor AB Rechnungen Zahlungsübersicht", GetStandardText(ColTexte, GetKey(LKZ, "123"), "2"), "Anzahl der Leerzeilen vor Ausgabe des einleitenden Textes der AB Rechnungen Zahlungsübersicht."))
        ' einleitender Text
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "104"), "Einleitender Text - AB Rechnungen Zahlungsübersicht", GetStandardText(ColTexte, GetKey(LKZ, "104"), "Rechnungen und Zahlungen bis zum [DD.MM.YYYY]"), "Text der vor der Ausgabe der Abschlagsrechnungen mit den zugehörigen Zahlungsinformationen ausgegeben werden soll."))
        ' aktuelle Rechnung
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "122"), "AB Rechnungen Zahlungsübersicht - Ausgabe der aktuellen Rechnungsdaten", GetStandardText(ColTexte, GetKey(LKZ, "122"), "- Rechnung [RechnungNr] vom [DD.MM.YYYY] Netto: [NettoRechbetrag] [Druckwaehrung] + [MWSTSatz%] MwSt: [MWSTBetrag] [Druckwaehrung]"), "verfügbare Platzhalter: [RechnungNr], [NettoRechbetrag], [MWSTSatz%], [MWSTBetrag], [Druckwaehrung], [DD.MM.YYYY]=Druckdatum"))
        ' aktuelle Rechnung mit Anzahlung
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "134"), "AB Rechnungen Zahlungsübersicht - Ausgabe der aktuellen Rechnungsdaten mit Anzahlung", GetStandardText(ColTexte, GetKey(LKZ, "134"), "- Rechnung [RechnungNr] vom [DD.MM.YYYY] Netto: [NettoRechbetrag] [Druckwaehrung] + [MWSTSatz%] MwSt: [MWSTBetrag] [Druckwaehrung] Brutto: [BruttoRechbetrag] [Druckwaehrung]" & vbNewLine & "[Zahlbetrag] [Druckwaehrung] Anzahlung am [Zahldatum]"), "verfügbare Platzhalter: [RechnungNr], [BruttoRechbetrag],[NettoRechbetrag], [MWSTSatz%], [MWSTBetrag], [Druckwaehrung], [DD.MM.YYYY]=Druckdatum, [Zahldatum], [Zahlbetrag]"))
        ' aktuelle Rechnung im Fall eines MWST-Satz von 0
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "125"), "AB Rechnungen Zahlungsübersicht - Ausgabe der aktuellen Rechnungsdaten (MWST=0)", GetStandardText(ColTexte, GetKey(LKZ, "125"), "- Rechnung [RechnungNr] vom [DD.MM.YYYY] Rechnungsbetrag: [NettoRechbetrag] [Druckwaehrung]"), "verfügbare Platzhalter: [RechnungNr], [NettoRechbetrag], [MWSTSatz%], [MWSTBetrag], [Druckwaehrung], [DD.MM.YYYY]=Druckdatum"))
        ' aktuelle Rechnung im Fall eines MWST-Satz von 0 und Vorhandenensein einer Anzahlung 
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "135"), "AB Rechnungen Zahlungsübersicht - Ausgabe der aktuellen Rechnungsdaten (MWST=0) mit Anzahlung", GetStandardText(ColTexte, GetKey(LKZ, "135"), "- Rechnung [RechnungNr] vom [DD.MM.YYYY] Rechnungsbetrag: [NettoRechbetrag] [Druckwaehrung]" & vbNewLine & "[Zahlbetrag] [Druckwaehrung] Anzahlung am [Zahldatum]"), "verfügbare Platzhalter: [RechnungNr], [BruttoRechbetrag], [NettoRechbetrag], [MWSTSatz%], [MWSTBetrag], [Druckwaehrung], [DD.MM.YYYY]=Druckdatum, [Zahldatum], [Zahlbetrag]"))
        ' Label vor Preisausgabe aktuelle Rechnung
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "124"), "Label vor Preisausgabe", GetStandardText(ColTexte, GetKey(LKZ, "124"), "offene Posten"), ""))

        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "105"), "Zeilentyp der Vorlage Einleitender Text - AB Rechnungen Zahlungsübersicht", GetStandardText(ColTexte, GetKey(LKZ, "105"), "Abzug"), "Diese Option sollten Sie nur ändern wenn Sie genau wissen was sie tun. Andernfalls wird evtl. kein Text mehr ausgegeben!!!"))
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "106"), "Text Endbetrag nach AB Rechnungen Zahlungsübersicht", GetStandardText(ColTexte, GetKey(LKZ, "106"), "Verbleibende Forderungen"), ""))

        ' Sondertexte
        SubNode = New clsHierarchieSetting(True, "", "Sondertexte", "", "")
        ' Holds the texts that Para13b_Text, Para35a_Text and Para35a_Text_ABRech_SchlussRech read
        ' directly through the same keys 101, 102 and 142.
        NewNode.Nodes.Add(SubNode)
        ' 13b Text
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "101"), "§13b Text", GetStandardText(ColTexte, GetKey(LKZ, "101"), "Steuerschuldnerschaft des Leistungsempfängers nach § 13b UStG."), ""))
        ' 35a Text
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "102"), "§35a Text", GetStandardText(ColTexte, GetKey(LKZ, "102"), "Im Endbetrag sind <Lohn_Brutto> € Lohnkosten enthalten, darin enthaltene Mehrwertsteuer <Lohn_MwSt> €"), "verfügbare Platzhalter: <Lohn_Brutto>, <Lohn_Netto>, <Lohn_MWST>"))
        ' Takes its default from cPara35TextLohnGesamt, like Para35a_Text_ABRech_SchlussRech, so
        ' the tree and the direct lookup agree when the row is absent.
        SubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "142"), "§35a Text (Lohn vor Abzug der AB-Rechnungen)", GetStandardText(ColTexte, GetKey(LKZ, "142"), cPara35TextLohnGesamt), "verfügbare Platzhalter: <Lohn_Brutto>, <Lohn_Netto>, <Lohn_MWST>"))
        ' Skontosatz Formatieren
        NewNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "103"), "Format Skontosatz", GetStandardText(ColTexte, GetKey(LKZ, "103"), "0.00"), ""))

        ' Designerfunktionen
        NewNode = New clsHierarchieSetting(True, "", "quatero - Designerfunktionen", "", "")
        CurNode.Nodes.Add(NewNode)
        ' ZahlAlsText
        Dim SubSubNode As clsHierarchieSetting = New clsHierarchieSetting(True, "", "ZahlAlsText", "", "")
        ' Parent node for the ten digit words that GetZahlToTextCollection later reads back by
        ' key.
        NewNode.Nodes.Add(SubSubNode)
        ' The keys 110 to 119 are formed as "11" & digit; for example, intLoop 3 yields
        ' GetKey(LKZ, "113"), which is "DRK_113_<LKZ>".
        For intLoop As Short = 0 To 9
            ' Choose is 1-based, hence intLoop + 1: digit 0 picks "Null" and digit 9 picks "Neun".
            SubSubNode.Nodes.Add(New clsHierarchieSetting(SDECols, GetKey(LKZ, "11" & CStr(intLoop)), "Ziffer " & CStr(intLoop), GetStandardText(ColTexte, GetKey(LKZ, "11" & CStr(intLoop)), Choose(intLoop + 1, "Null", "Eins", "Zwei", "Drei", "Vier", "Fünf", "Sechs", "Sieben", "Acht", "Neun")), ""))
        Next

    End Sub

    ''' <summary>
    ''' Direct read of key 101 with an empty default. Nothing is inserted when the row is absent, so
    ''' a set whose tree has never been built returns "".
    ''' </summary>
    Public Shared Function Para13b_Text(ByVal LKZ As String) As String
        Return GetStandardText(LKZ, "101")
    End Function

    ''' <summary>
    ''' Key 102 is also read with an empty default, unlike key 142 below.
    ''' </summary>
    Public Shared Function Para35a_Text(ByVal LKZ As String) As String
        Return GetStandardText(LKZ, "102")
    End Function

    ''' <summary>
    ''' Falls back to cPara35TextLohnGesamt, the same default the tree stores for key 142.
    ''' </summary>
    Public Shared Function Para35a_Text_ABRech_SchlussRech(ByVal LKZ As String) As String
        Return GetStandardText(LKZ, "142", cPara35TextLohnGesamt)
    End Function

    ''' <summary>
    ''' Returns the digit words of one LKZ under the keys "K0" to "K9" by reading every
    ''' DRK_11%_&lt;LKZ&gt; row. Mid(Feldname, 7, 1) takes the character right after "DRK_11", so
    ''' "DRK_113_SDE" gives "3" and its word is stored under "K3".
    ''' </summary>
    Public Shared Function GetZahlToTextCollection(ByVal LKZ As String) As Collection
        Dim DSTemp As DataSet, ColTexte As New Collection
        ' Sorted by Feldname, so that among duplicates the Contains check below keeps the first
        ' row in that order. An LKZ with no stored digit rows yields an empty Collection.
        DSTemp = SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu, "SELECT * FROM Auftrag_StandardTexte_Details WHERE Feldname LIKE 'DRK_11%_" & Replace(LKZ, "'", "''") & "' ORDER BY Feldname")
        For Each objSettingRow In DSTemp.Tables(0).Rows
            If ColTexte.Contains("K" & Mid(objSettingRow("Feldname").ToString, 7, 1)) = False Then
                ColTexte.Add(objSettingRow("Wert").ToString, "K" & Mid(objSettingRow("Feldname").ToString, 7, 1))
            End If
        Next
        Return ColTexte
    End Function
    ''' <summary>
    ''' Adds the LKZ-independent option groups. The parameter is declared as clsHierarchieSetting
    ''' but is assigned to a clsHierarchieSetting_Property variable, so the runtime object must be a
    ''' Property instance, as GetErweiterteDruckeinstellungen supplies.
    ''' </summary>
    Private Shared Sub AddErweiterteDruckoptionenNodes(ByVal AddToNode As clsHierarchieSetting)

        Dim CurNode As clsHierarchieSetting_Property = AddToNode, NewNode As clsHierarchieSetting_Property
        Dim ColTexte As New Collection

        ' Erweiterte Einstellungen
        NewNode = New clsHierarchieSetting_Property(True, "", "Projektauftrag - Druckaufbereitungseinstellungen", "", "")
        CurNode.Nodes.Add(NewNode)
        ' Unlike the print texts, these entries use fixed keys without the DRK_ prefix or an LKZ
        ' suffix, and their "0" defaults mean no according to the help texts.
        NewNode.Nodes.Add(New clsHierarchieSetting_Property(False, "DotNet_ÜbertragNachHStufenZ", "Übertragausgabe nach Hierarchiestufenzusammenstellung", "0", "Soll nach einer Hierarchiestufenzusammenstellung auf der nächsten Seite gleich wieder ein Übertrag ausgegeben werden? 0=Nein (default) 1=Ja"))
        NewNode.Nodes.Add(New clsHierarchieSetting_Property(False, "Auftrag_SQLDrk_Debug", "SQL-Server Debugmeldungen erzeugen", "0", "Sollen bei der SQL-Server Druckaufbereitung Debugmeldungen erzeugt werden? 0=Nein (default) 1=Ja"))

        NewNode = New clsHierarchieSetting_Property(True, "", "Druckengine - Debugmeldungen", "", "")
        CurNode.Nodes.Add(NewNode)
        ' Unlike the entries above, this is a clsHierarchieSetting_Setting addressed by the three
        ' parts "quatero", "Druckengine" and "DebugLevel" rather than by a single key.
        NewNode.Nodes.Add(New clsHierarchieSetting_Setting(False, "quatero", "Druckengine", "DebugLevel", "Debugmeldungen erzeugen", "0", "Detailgrad zur Ausgabe von Debugmeldungen 0=keine Debug Meldungen, 1..3 (je höher die Zahl desto detailierter die Meldungen)"))

        ' Erweiterte Einstellungen - Buchungstexte
        NewNode = New clsHierarchieSetting_Property(True, "", "Projektauftrag - Buchungstexte", "", "")
        CurNode.Nodes.Add(NewNode)
        ' The key and default match Regie_ABAStatus, which reads the same value through
        ' VorgabeStr.GetVorgabewert.
        NewNode.Nodes.Add(New clsHierarchieSetting_Property(False, "AUFTR_RegieABAStatus", "ABA-Status bei Schlußrechnung", "berechnet, Projekt [AuftragNr]", "Text der bei zugeordneten Regievorgang in das Feld ABA-Status eingetragen wird. Verfügbare Platzhalter: [AuftragNr]"))

    End Sub

    ''' <summary>
    ''' Fills [AuftragNr] in the stored status text. AuftragNr "P-100" with the default gives
    ''' "berechnet, Projekt P-100", and a text without the placeholder is returned unchanged.
    ''' </summary>
    Public Shared Function Regie_ABAStatus(ByVal AuftragNr As String) As String
        Return Replace(VorgabeStr.GetVorgabewert("AUFTR_RegieABAStatus", "berechnet, Projekt [AuftragNr]"), "[AuftragNr]", AuftragNr)
    End Function
    ''' <summary>
    ''' Threshold for StandardDrucktextePrüfen. The rebuild runs only while fewer SDE rows than this
    ''' value are stored, so changing it changes when missing defaults are added automatically.
    ''' </summary>
    Private Shared Function AnzahlDrucktexteDetails() As Integer
        Return 124
    End Function

End Class
