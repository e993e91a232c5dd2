' Bulk-edits one column of the Artikel table for a chosen dealer (HKZ) within a range of order
' numbers, article numbers or groups, or moves those articles and their dependent rows to another
' dealer. The shared fields m_HKZ, m_DB_SelektionsFeld and m_DB_WertFeld hold the current dealer,
' range column and target column. GewähltesFeldAnwenden and ErsterLetzterSetzen set these fields
' and the visible inputs on load and on user changes. Start_Click then hands off to WerteEintragen
' or Umorganisieren, which build their WHERE clause through WhereStringBasteln. They show the
' affected count from BetroffeneArtikelErmitteln and run the SQL only after confirmation. Option
' Compare Text makes every = and <> on strings here case-insensitive, including the Select Case
' matches on combo items.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Utilities
Imports Quatero.Artikel.Suchen
Imports System.Data.SqlClient
Imports Quatero.Artikel.Daten

Public Class Artikel_WerteEintragen

    ''' <summary>
    ''' Dealer key used as the HKZ filter in every query. It is set by the constructor, by Load
    ''' (first grid row), by a left click in the grid or by the search dialog behind btnSuchenVon.
    ''' </summary>
    Dim m_HKZ As String
    ''' <summary>
    ''' Column that the Von/Bis bounds are compared against. It is set only in ErsterLetzterSetzen,
    ''' so that method must have run before any WHERE is built.
    ''' </summary>
    Dim m_DB_SelektionsFeld As String
    ''' <summary>
    ''' Only row 1 is used. Index (1,0) holds the target column name and (1,1) holds a type tag
    ''' ("String", "Float" or "Reorg") that decides whether values are quoted or passed through
    ''' SqlZahl.
    ''' </summary>
    Dim m_DB_WertFeld(1, 1) As String

    ''' <summary>
    ''' Doubles each single quote so the value cannot end the SQL literal, e.g. O'Neil becomes
    ''' O''Neil. Nothing yields an empty string.
    ''' </summary>
    Private Function SqlText(ByVal Wert As String) As String
        If Wert Is Nothing Then Return ""
        Return Wert.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Passes the value through ReplaceKomma and requires the result to parse as an
    ''' invariant-culture float. It returns that text, not the parsed Double, so the text goes into
    ''' the SQL verbatim. A failed parse throws ArgumentException, and since callers build their
    ''' statements before executing them, nothing has run at that point.
    ''' </summary>
    Private Function SqlZahl(ByVal Wert As String) As String
        Dim strZahl As String = ReplaceKomma(Wert)
        Dim dblZahl As Double
        If Not Double.TryParse(strZahl, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, dblZahl) Then
            Throw New ArgumentException("Ungültiger Zahlenwert: " & Wert)
        End If
        Return strZahl
    End Function

    ''' <summary>
    ''' Both value combos get the same list, so the current and new value are chosen from the same
    ''' set.
    ''' </summary>
    Private Sub cbxKostenStelle_Setzen()
        Dim Artikel_FormularControls As New Artikel_FormularControls
        With Artikel_FormularControls
            .KostenstellenComboSetzen(Me.cbxAktuell)
            .KostenstellenComboSetzen(Me.cbxNeu)
        End With
    End Sub

    Private Sub cbxMengenEinheitWerte_Setzen()
        Dim Artikel_FormularControls As New Artikel_FormularControls
        With Artikel_FormularControls
            .MengenEinheitenComboSetzen(Me.cbxAktuell)
            .MengenEinheitenComboSetzen(Me.cbxNeu)
        End With
    End Sub

    Private Sub cbxZuschlagGruppeWerte_Setzen()
        Dim Artikel_FormularControls As New Artikel_FormularControls
        With Artikel_FormularControls
            .ZuschlagGruppeComboSetzen(Me.cbxAktuell)
            .ZuschlagGruppeComboSetzen(Me.cbxNeu)
        End With
    End Sub

    ''' <summary>
    ''' The list depends on the dealer, so it must be refilled after m_HKZ changes.
    ''' </summary>
    Private Sub cbxRabattGruppeWerte_Setzen()
        Dim Artikel_FormularControls As New Artikel_FormularControls
        With Artikel_FormularControls
            .RabattGruppeComboSetzen(Me.cbxAktuell, m_HKZ, True)
            .RabattGruppeComboSetzen(Me.cbxNeu, m_HKZ, True)
        End With
    End Sub

    ''' <summary>
    ''' Used only when the range is selected by Rabattgruppe; the combos replace the Von/Bis text
    ''' boxes then.
    ''' </summary>
    Private Sub cbxRabattGruppeVonBis_Setzen()
        Dim Artikel_FormularControls As New Artikel_FormularControls
        With Artikel_FormularControls
            .RabattGruppeComboSetzen(Me.cbxVon, m_HKZ, True)
            .RabattGruppeComboSetzen(Me.cbxBis, m_HKZ, True)
        End With
    End Sub

    Private Sub cbxWarenGruppeVonBis_Setzen()
        Dim Artikel_FormularControls As New Artikel_FormularControls
        With Artikel_FormularControls
            .HauptWarenGruppeComboSetzen(Me.cbxVon, m_HKZ, True)
            .HauptWarenGruppeComboSetzen(Me.cbxBis, m_HKZ, True)
        End With
    End Sub

    ''' <summary>
    ''' Also refills cbxVon/cbxBis, although they are shown only while the selection is by
    ''' Hauptwarengruppe.
    ''' </summary>
    Private Sub cbxWarenGruppeWerte_Setzen()
        Dim Artikel_FormularControls As New Artikel_FormularControls
        With Artikel_FormularControls
            .HauptWarenGruppeComboSetzen(Me.cbxVon, m_HKZ, True)
            .HauptWarenGruppeComboSetzen(Me.cbxBis, m_HKZ, True)
            .HauptWarenGruppeComboSetzen(Me.cbxAktuell, m_HKZ, True)
            .HauptWarenGruppeComboSetzen(Me.cbxNeu, m_HKZ, True)
        End With
    End Sub

    ''' <summary>
    ''' Only cbxNeu is filled, with the target dealers; the source dealer is always m_HKZ.
    ''' </summary>
    Private Sub cbxHKZSetzen()
        Dim Artikel_FormularControls As New Artikel_FormularControls

        With Artikel_FormularControls
            .HändlerComboSetzen(Me.cbxNeu, False)
        End With

    End Sub

    ''' <summary>
    ''' Chooses the range column for the current selection and prefills Von/Bis with the lowest and
    ''' highest value for m_HKZ. It runs on load, on a user change of Selektion and after a left
    ''' click picks another dealer in the grid.
    ''' </summary>
    Private Sub ErsterLetzterSetzen()

        Umorgmeldung.Visible = False
        ' For Umorganisieren the range is always by Bestellnummer, and the Umorgmeldung notice is
        ' shown.
        If Me.Feldauswahl.SelectedItem = "Umorganisieren" Then
            Me.Selektion.SelectedItem = "Bestellnummer"
            Umorgmeldung.Visible = True
        End If
        ' The text boxes with search buttons are the default; only the two group selections switch
        ' to combos below.
        SelektionCbxSichtbar(False)

        Select Case Me.Selektion.SelectedItem
            Case "Hauptwarengruppe"
                cbxWarenGruppeVonBis_Setzen()
                SelektionCbxSichtbar(True)
            Case "Rabattgruppe"
                cbxRabattGruppeVonBis_Setzen()
                SelektionCbxSichtbar(True)
        End Select

        Dim ersterWert As String
        Dim letzterWert As String

        ' Order and article numbers take their bounds from Artikel itself. The group cases read
        ' their own lookup tables, so the range spans all groups defined for the dealer, not only
        ' groups in use.
        Select Case Me.Selektion.SelectedItem
            Case "Bestellnummer"
                m_DB_SelektionsFeld = "BestellNr"
                ersterWert = NZ(SqlConnector.DMin(m_DB_SelektionsFeld, "Artikel", "HKZ='" & SqlText(m_HKZ) & "'"))
                letzterWert = NZ(SqlConnector.DMax(m_DB_SelektionsFeld, "Artikel", "HKZ='" & SqlText(m_HKZ) & "'"))
                Me.tbxVon.Text = ersterWert
                Me.tbxBis.Text = letzterWert
            Case "Artikelnummer"
                m_DB_SelektionsFeld = "ArtikelNummer"
                ersterWert = NZ(SqlConnector.DMin(m_DB_SelektionsFeld, "Artikel", "HKZ='" & SqlText(m_HKZ) & "'"))
                letzterWert = NZ(SqlConnector.DMax(m_DB_SelektionsFeld, "Artikel", "HKZ='" & SqlText(m_HKZ) & "'"))
                Me.tbxVon.Text = ersterWert
                Me.tbxBis.Text = letzterWert
            Case "Hauptwarengruppe"
                m_DB_SelektionsFeld = "HauptWarenGruppe"
                ersterWert = NZ(SqlConnector.DMin("Haupt", "Warengruppen", "HKZ='" & SqlText(m_HKZ) & "'"))
                letzterWert = NZ(SqlConnector.DMax("Haupt", "Warengruppen", "HKZ='" & SqlText(m_HKZ) & "'"))
                ' Only the combos are filled here; tbxVon/tbxBis keep older text until Start_Click
                ' copies the combo texts over them.
                Me.cbxVon.Text = ersterWert
                Me.cbxBis.Text = letzterWert
            Case "Rabattgruppe"
                m_DB_SelektionsFeld = "RabattGr"
                ersterWert = NZ(SqlConnector.DMin("Nummer", "Rabattgruppen", "HKZ='" & SqlText(m_HKZ) & "'"))
                letzterWert = NZ(SqlConnector.DMax("Nummer", "Rabattgruppen", "HKZ='" & SqlText(m_HKZ) & "'"))
                Me.cbxVon.Text = ersterWert
                Me.cbxBis.Text = letzterWert
        End Select
    End Sub

    ''' <summary>
    ''' Setting Text in code does not raise SelectionChangeCommitted, so both setup methods are
    ''' called explicitly at the end.
    ''' </summary>
    Private Sub Artikel_WerteEintragen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Selektion.Text = "Bestellnummer"
        Me.Feldauswahl.Text = "Multi"

        ' Without a dealer from the constructor, the first grid row is taken; with an empty grid
        ' m_HKZ stays as it was. Otherwise the given dealer is marked in the grid.
        If IsStringLeer(m_HKZ) Then
            If grdHändler.RowCount > 0 Then
                grdHändler.Rows(0).Selected = True
                m_HKZ = grdHändler.SelectedRows(0).Cells("HKZ").Value
            End If
        Else
            grdHändler.HKZ = m_HKZ
            grdHändler.HändlerMarkieren()
        End If

        ' GewähltesFeldAnwenden hides Umorgmeldung and ErsterLetzterSetzen may show it again, so
        ' this order decides its final state.
        GewähltesFeldAnwenden()
        ErsterLetzterSetzen()
    End Sub

    ''' <summary>
    ''' Exactly one pair is visible: free-text bounds with search buttons, or group combos.
    ''' Start_Click relies on this visibility to know which inputs to read.
    ''' </summary>
    Private Sub SelektionCbxSichtbar(ByVal Sichtbar As Boolean)
        btnSuchenVon.Visible = Not Sichtbar
        btnSuchenBis.Visible = Not Sichtbar

        tbxVon.Visible = Not Sichtbar
        tbxBis.Visible = Not Sichtbar
        cbxVon.Visible = Sichtbar
        cbxBis.Visible = Sichtbar
    End Sub

    ''' <summary>
    ''' Same switch for the current/new value inputs; GewähltesFeldAnwenden first resets it to text
    ''' boxes.
    ''' </summary>
    Private Sub WerteCbxSichtbar(ByVal Sichtbar As Boolean)
        tbxAktuell.Visible = Not Sichtbar
        tbxNeu.Visible = Not Sichtbar
        cbxAktuell.Visible = Sichtbar
        cbxNeu.Visible = Sichtbar
    End Sub

    ''' <summary>
    ''' Raised only by a user change, so bounds are recomputed only then and by the explicit calls.
    ''' </summary>
    Private Sub Selektion_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Selektion.SelectionChangeCommitted
        ErsterLetzterSetzen()
    End Sub

    ''' <summary>
    ''' Resets labels and inputs, then sets the target column and type tag for the chosen field.
    ''' Lookup fields get combos, numeric fields keep text boxes.
    ''' </summary>
    Private Sub GewähltesFeldAnwenden()

        WerteCbxSichtbar(False)
        Umorgmeldung.Visible = False
        Me.lblAktuell.Text = "Aktuell"
        Me.lblNeu.Text = "Neu"
        Me.lblAktuell.Visible = True
        Me.tbxAktuell.Visible = True
        ' Clearing matters: WhereStringBasteln adds tbxAktuell as an extra filter whenever it is
        ' non-empty, so a stale value would narrow the update.
        Me.tbxAktuell.Text = ""
        Me.tbxNeu.Text = ""
        Me.cbxNeu.Text = ""
        Me.cbxAktuell.Text = ""

        Select Case Me.Feldauswahl.SelectedItem
            Case "Kostenstelle"
                m_DB_WertFeld(1, 0) = "Kostenstelle"
                m_DB_WertFeld(1, 1) = "String"
                cbxKostenStelle_Setzen()
                WerteCbxSichtbar(True)
            Case "Rabattgruppen"
                m_DB_WertFeld(1, 0) = "RabattGr"
                m_DB_WertFeld(1, 1) = "String"
                cbxRabattGruppeWerte_Setzen()
                WerteCbxSichtbar(True)
            Case "Warengruppen"
                m_DB_WertFeld(1, 0) = "HauptWarenGruppe"
                m_DB_WertFeld(1, 1) = "String"
                cbxWarenGruppeWerte_Setzen()
                WerteCbxSichtbar(True)
            Case "Listenpreis"
                m_DB_WertFeld(1, 0) = "Brutto"
                m_DB_WertFeld(1, 1) = "Float"
            Case "Nettopreis"
                m_DB_WertFeld(1, 0) = "Netto"
                m_DB_WertFeld(1, 1) = "Float"
            Case "Werkspreis"
                m_DB_WertFeld(1, 0) = "Werks"
                m_DB_WertFeld(1, 1) = "Float"
            Case "Multi"
                m_DB_WertFeld(1, 0) = "EkMulti"
                m_DB_WertFeld(1, 1) = "Float"
            ' The factor case hides and clears the current value so no value filter applies, and
            ' prefills the factor. WerteEintragen recognises this item by its text and multiplies
            ' Brutto instead of setting it.
            Case "Teuerungszuschlag (auf den Bruttopreis)"
                Me.lblNeu.Text = "Faktor"
                m_DB_WertFeld(1, 1) = "Float"
                Me.tbxNeu.EvrovanText = "1,00"
                m_DB_WertFeld(1, 0) = "Brutto"
                Me.tbxAktuell.Text = ""
                Me.cbxAktuell.Text = ""
                Me.tbxAktuell.Visible = False
                Me.lblAktuell.Visible = False
            Case "Multi"
                m_DB_WertFeld(1, 0) = "EkMulti"
                m_DB_WertFeld(1, 1) = "Float"
            Case "Lohnminuten eigen"
                m_DB_WertFeld(1, 0) = "EigeneLohnminuten"
                m_DB_WertFeld(1, 1) = "Float"
            Case "Lohnminuten fremd"
                m_DB_WertFeld(1, 0) = "Lohnminuten"
                m_DB_WertFeld(1, 1) = "Float"
            Case "Zuschlagsgruppen"
                m_DB_WertFeld(1, 0) = "Zuschlgr"
                m_DB_WertFeld(1, 1) = "String"
                cbxZuschlagGruppeWerte_Setzen()
                WerteCbxSichtbar(True)
            Case "Mengeneinheit"
                m_DB_WertFeld(1, 0) = "Mengeneinheit"
                m_DB_WertFeld(1, 1) = "String"
                cbxMengenEinheitWerte_Setzen()
                WerteCbxSichtbar(True)
            ' The target dealer comes from cbxNeu; the current-value inputs stay hidden and empty,
            ' so the WHERE holds only the dealer and the range.
            Case "Umorganisieren"
                cbxHKZSetzen()
                Me.Selektion.Text = "Bestellnummer"
                WerteCbxSichtbar(True)
                Me.lblAktuell.Visible = False
                Me.tbxAktuell.Visible = False
                Me.cbxAktuell.Visible = False
                Me.cbxNeu.Visible = True
                lblNeu.Text = "Händler"
                m_DB_WertFeld(1, 0) = "HKZ"
                m_DB_WertFeld(1, 1) = "Reorg"
        End Select
    End Sub


    ''' <summary>
    ''' Raised only by a user change of the field choice.
    ''' </summary>
    Private Sub Feldauswahl_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Feldauswahl.SelectionChangeCommitted
        GewähltesFeldAnwenden()
    End Sub

    ''' <summary>
    ''' Clicks outside any row give RowIndex -1 and are ignored. Any button selects the row, but
    ''' only the left button switches the dealer and recomputes the bounds.
    ''' </summary>
    Private Sub grdHändler_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdHändler.MouseClick
        Dim Hittest As DataGridView.HitTestInfo = grdHändler.HitTest(e.X, e.Y)
        Dim Zeile As Integer
        Zeile = Hittest.RowIndex
        If Zeile < 0 Then Exit Sub

        grdHändler.Rows(Zeile).Selected = True

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            m_HKZ = grdHändler.SelectedRows(0).Cells("HKZ").Value
            ErsterLetzterSetzen()
        End If
    End Sub

    ''' <summary>
    ''' Always starts with the dealer filter, then adds the current-value filter and each non-empty
    ''' bound, appending a readable description to the ByRef strMeldung. For example, dealer X1,
    ''' Kostenstelle with current 4711 and Von A gives: Artikel.HKZ='X1' AND Kostenstelle='4711' AND
    ''' BestellNr&gt;='A'. The flag drops the Artikel. prefix on HKZ for statements run directly on
    ''' LagerKopf or Artikel; the other columns are never qualified.
    ''' </summary>
    Private Function WhereStringBasteln(ByRef strMeldung As String, Optional ByVal NeutralerArtikelBezeichner As Boolean = False) As String
        Dim strWhere As String

        If NeutralerArtikelBezeichner = False Then
            strWhere = "Artikel.HKZ='" & SqlText(m_HKZ) & "'"
        Else
            strWhere = "HKZ='" & SqlText(m_HKZ) & "'"
        End If

        strMeldung = strMeldung & "Bedingung: Artikel des Händler: " & m_HKZ & " "

        ' Aktuell
        If Not IsStringLeer(Me.tbxAktuell.Text) Then
            ' The message shows the raw input, while the SQL gets the escaped or validated form.
            strMeldung = strMeldung & m_DB_WertFeld(1, 0) & "=" & Me.tbxAktuell.Text
            strWhere = strWhere & " AND " & m_DB_WertFeld(1, 0) & "="
            If m_DB_WertFeld(1, 1) = "String" Then
                strWhere = strWhere & "'" & SqlText(Me.tbxAktuell.Text) & "'"
            Else
                strWhere = strWhere & SqlZahl(Me.tbxAktuell.Text)
            End If
        End If

        ' Von
        If Not IsStringLeer(Me.tbxVon.Text) Then
            ' Bounds are always quoted as text, whatever the column's type.
            strMeldung = strMeldung & " und " & m_DB_SelektionsFeld & ">='" & Me.tbxVon.Text & "'"
            strWhere = strWhere & " AND " & m_DB_SelektionsFeld & ">='" & SqlText(Me.tbxVon.Text) & "'"
        End If

        ' Bis
        If Not IsStringLeer(Me.tbxBis.Text) Then
            strMeldung = strMeldung & " und " & m_DB_SelektionsFeld & "<='" & Me.tbxBis.Text & "'"
            strWhere = strWhere & " AND " & m_DB_SelektionsFeld & "<='" & SqlText(Me.tbxBis.Text) & "'"
        End If

        WhereStringBasteln = strWhere
    End Function

    ''' <summary>
    ''' Validates the input, builds the main statement and the text for the confirmation, and shows
    ''' the affected count. After a Yes it may first change the referenced own-dealer articles, then
    ''' runs the main update, then recalculates EK prices.
    ''' </summary>
    Private Sub WerteEintragen()

        ' Start_Click has already copied a visible cbxNeu into tbxNeu, so for combo fields the
        ' combo choice counts here.
        If IsStringLeer(m_DB_WertFeld(1, 0)) Or IsStringLeer(Me.tbxNeu.Text) Then
            Exit Sub
        End If

        Dim strSql As String
        Dim strInfo As String
        Dim blnNichtUpdate As Boolean = False

        ' Compared case-insensitively because of Option Compare Text.
        If Not Me.Feldauswahl.SelectedItem = "Teuerungszuschlag (auf den Bruttopreis)" Then
            'Update
            strInfo = ""
            strInfo = strInfo & m_DB_WertFeld(1, 0) & " => " & Me.tbxNeu.Text & " ändern."
            strSql = "UPDATE Artikel SET " & m_DB_WertFeld(1, 0) & "="
            If m_DB_WertFeld(1, 1) = "String" Then
                strSql = strSql & "'" & SqlText(Me.tbxNeu.Text) & "'"
            Else
                strSql = strSql & SqlZahl(Me.tbxNeu.Text)
            End If
            ' WhereStringBasteln appends the filter description to strInfo, so the dialog shows
            ' both the change and its scope.
            strSql = strSql & " WHERE " & WhereStringBasteln(strInfo)
            blnNichtUpdate = False
        Else
            'Kein Update
            strInfo = "Sie beabsichtigen den Bruttopreis um den Faktor " & ReplaceKomma(Me.tbxNeu.Text) & " zu verändern."
            strSql = "Update Artikel Set Brutto=Brutto*" & SqlZahl(Me.tbxNeu.Text) & " WHERE " & WhereStringBasteln(strInfo)
            ' Marks the factor case so the reference loop below builds the same multiplication.
            blnNichtUpdate = True
        End If

        ' One command is reused for the reference updates and the main update; the timeout is
        ' 18000 seconds.
        Dim CmdEdit As New SqlCommand
        CmdEdit.Connection = SqlConnector.GetSqlCon
        CmdEdit.CommandTimeout = 18000

        'Nachfragen
        Dim strQuestion As String
        Dim blnHauptArtikelAendern As Boolean = False
        ' Counted with the same WHERE as the main statement, before anything is changed.
        strQuestion = BetroffeneArtikelErmitteln() & " Artikel werden geändert"
        If Quatero.Basis.Forms.EvrovanMsgBox.Show(strInfo, EvrovanMsgBoxStyle.ButtonYesNoCustum, "Änderungen durchführen", "Abbrechen", strQuestion) = EvrovanMsgBoxResult.EvrovanYes Then
            Dim objWartung As New Artikel.Daten.Preise.Wartung

            'Referenzierte eigene Artikel mitändern oder nicht ...
            ' Prüfen ob Eigene Artikel in angegebenem Feld vorhanden
            If chkReferenzArtikelAendern.Checked Then
                Dim strWhere As String
                ' Restricts the selection to rows whose HauptArtikel is non-zero, ahead of the
                ' normal dealer and range filter.
                Dim strZusatz As String = " HauptArtikel<>0 AND "
                Dim strMeldung As String = ""
                strWhere = strZusatz & WhereStringBasteln(strMeldung)
                Dim cmd As New SqlCommand
                cmd.Connection = SqlConnector.GetSqlCon
                cmd.CommandTimeout = 18000
                cmd.CommandText = "Select * from Artikel WHERE " & strWhere
                Dim dta As DataTable = Utilities.Artikel_GlobalVar.SqlConnector.GetData(cmd)
                If Not dta Is Nothing AndAlso dta.Rows.Count > 0 Then
                    If (EvrovanMsgBox.Show("Änderungen an den Hauptartikeln (Anzahl: " & dta.Rows.Count.ToString & ")  werden bei den referenzierten Artikeln des Händlers: " & VorgabenVerwalten.globalVorgaben.Artikel_Eigene_HKZ & " durchgeführt", EvrovanMsgBoxStyle.ButtonYesNoCustum, "Änderungen durchführen", "Abbrechen", strQuestion) = EvrovanMsgBoxResult.EvrovanYes) Then
                        blnHauptArtikelAendern = True
                        Dim strSql1 As String = ""
                        For Each dr As DataRow In dta.Rows
                            ' The counterpart is found by the own dealer key and the same
                            ' RevNummer. A main article without a counterpart leads to an update
                            ' that changes no row.
                            strWhere = "HKZ='" & SqlText(VorgabenVerwalten.globalVorgaben.Artikel_Eigene_HKZ) & "' AND " & _
                            "RevNummer='" & SqlText(NZ(dr("RevNummer"))) & "'"

                            If Not blnNichtUpdate Then
                                'Update
                                strInfo = ""
                                strInfo = strInfo & m_DB_WertFeld(1, 0) & " => " & Me.tbxNeu.Text & " ändern."
                                strSql1 = "UPDATE Artikel SET " & m_DB_WertFeld(1, 0) & "="
                                If m_DB_WertFeld(1, 1) = "String" Then
                                    strSql1 = strSql1 & "'" & SqlText(Me.tbxNeu.Text) & "'"
                                Else
                                    strSql1 = strSql1 & SqlZahl(Me.tbxNeu.Text)
                                End If
                                strSql1 = strSql1 & " WHERE " & strWhere
                            Else
                                'Kein Update
                                strSql1 = "Update Artikel Set Brutto=Brutto*" & SqlZahl(Me.tbxNeu.Text) & " WHERE " & strWhere

                            End If
                            ' One UPDATE per main article, each run at once on the shared command.
                            CmdEdit.CommandText = strSql1
                            CmdEdit.ExecuteNonQuery()
                        Next
                        EvrovanMsgBox.Show("Änderungen an den Hauptartikeln wurden durchgeführt", EvrovanMsgBoxStyle.PictureInformation)
                    End If
                Else
                    EvrovanMsgBox.Show("Es wurden keine Hauptartikel in den gewählten Bereich gefunden", EvrovanMsgBoxStyle.PictureInformation)
                End If
            End If

            ' The main update runs only after any reference updates.
            Me.Cursor = Cursors.WaitCursor
            CmdEdit.CommandText = strSql
            CmdEdit.ExecuteNonQuery()
            Me.Cursor = Cursors.Default
            ' The message blocks until acknowledged, so recalculation starts after the user
            ' confirms.
            EvrovanMsgBox.Show("EK Preise werden neu berechnet", EvrovanMsgBoxStyle.PictureInformation)
            Me.Cursor = Cursors.WaitCursor
            ' Recalculation works per dealer, so HKZ is set before each call; the own dealer is
            ' recalculated only if its articles were changed above.
            objWartung.HKZ = m_HKZ
            objWartung.EkPreiseRechnen()

            'Mit bearbeitung von Eigenen Artikeln ... 
            If blnHauptArtikelAendern Then
                objWartung.HKZ = VorgabenVerwalten.globalVorgaben.Artikel_Eigene_HKZ
                objWartung.EkPreiseRechnen()
            End If

            Me.Cursor = Cursors.Default
            EvrovanMsgBox.Show("Vorgang abgeschlossen", EvrovanMsgBoxStyle.PictureInformation)
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected articles of m_HKZ to the dealer chosen in cbxNeu. Dependent tables are
    ''' updated first and Artikel last, because each EXISTS subquery joins on Artikel.HKZ still
    ''' holding the old dealer. If Artikel were changed first, those subqueries would find nothing.
    ''' </summary>
    Private Sub Umorganisieren()

        Dim strSql As String
        Dim strWhere As String
        Dim strHkz As String = m_HKZ
        Dim strNeueHkz As String = Me.cbxNeu.Text
        Dim CmdEdit As New SqlCommand
        Dim strInfo As String

        ' Hhz anpassen in den folgeneden Tabellen ...
        '    Artikel
        '    ArtikelDimensionsTexte
        '    ArtikelMakros
        '    ArtikelTexte
        '    LagerKopf 

        ' Fragen ob man mit absicht editieren will ...
        Dim strQuestion As String
        strQuestion = BetroffeneArtikelErmitteln() & " Artikel werden geändert"
        strInfo = "Die Artikel des Händlers " & m_HKZ & " werden auf den Händler " & strNeueHkz & " umorgnisiert."
        ' The WHERE is built once for all dependent-table statements, and its description is added
        ' to the confirmation text.
        strWhere = WhereStringBasteln(strInfo)

        ' Abfrage
        If Quatero.Basis.Forms.EvrovanMsgBox.Show(strInfo, EvrovanMsgBoxStyle.ButtonYesNoCustum, "Artikel umorganisieren", "Abbrechen", strQuestion) = EvrovanMsgBoxResult.EvrovanYes Then

            ' Update durchführen
            Me.Cursor = Cursors.WaitCursor
            ' Lets the wait cursor be painted before the long statements block the UI thread.
            System.Windows.Forms.Application.DoEvents()

            CmdEdit.Connection = SqlConnector.GetSqlCon
            CmdEdit.CommandTimeout = 3600
            'textTabelle ..
            strSql = "UPDATE ArtikelTexte Set ArtikelTexte.HKZ = '" & SqlText(strNeueHkz) & _
            "' WHERE (((ArtikelTexte.HKZ)='" & SqlText(strHkz) & _
            "') AND ((Exists (SELECT * FROM Artikel WHERE " & strWhere & " AND ArtikelTexte.TextNummer=Artikel.LangTextSchluessel AND ArtikelTexte.HKZ=Artikel.HKZ))));"
            CmdEdit.CommandText = strSql
            CmdEdit.ExecuteNonQuery()

            'Dim
            strSql = "UPDATE ArtikelTexte SET ArtikelTexte.HKZ = '" & SqlText(strNeueHkz) & _
            "' WHERE (((ArtikelTexte.HKZ)='" & SqlText(strHkz) & _
            "') AND ((Exists (SELECT Artikel.HKZ, Artikel.LangTextSchluessel FROM Artikel INNER JOIN ArtikelDimensionstexte ON (Artikel.BestellNr = ArtikelDimensionstexte.ArtikelNummer) AND (Artikel.HKZ = ArtikelDimensionstexte.HKZ)  WHERE " & strWhere & "  AND Artikel.LangTextSchluessel Is Null))) AND ((Exists (SELECT * FROM ArtikelDimensionsTexte WHERE ArtikelDimensionstexte.LangTextNummer=ArtikelTexte.Textnummer))));"
            CmdEdit.CommandText = strSql
            CmdEdit.ExecuteNonQuery()

            strSql = "UPDATE ArtikelDimensionstexte SET ArtikelDimensionstexte.HKZ = '" & SqlText(strNeueHkz) & _
            "' WHERE (((ArtikelDimensionstexte.HKZ)='" & SqlText(strHkz) & _
            "') AND ((Exists (SELECT * FROM Artikel WHERE " & strWhere & " AND ArtikelDimensionstexte.ArtikelNummer=Artikel.BestellNr AND ArtikelDimensionstexte.HKZ=Artikel.HKZ))));"
            CmdEdit.CommandText = strSql
            CmdEdit.ExecuteNonQuery()

            ' ArtikelMakros has two dealer columns. HKZ is moved first while Haendler still
            ' matches Artikel.HKZ; the next statement then moves Haendler itself, so these two
            ' steps must keep this order.
            strSql = "UPDATE ArtikelMakros SET ArtikelMakros.HKZ = '" & SqlText(strNeueHkz) & _
            "' WHERE (((ArtikelMakros.HKZ)='" & SqlText(strHkz) & _
            "') AND ((Exists (SELECT * FROM Artikel WHERE " & strWhere & " AND ArtikelMakros.ArtikelNr=Artikel.BestellNr AND ArtikelMakros.Haendler=Artikel.HKZ))));"
            CmdEdit.CommandText = strSql
            CmdEdit.ExecuteNonQuery()

            strSql = "UPDATE ArtikelMakros SET ArtikelMakros.Haendler = '" & SqlText(strNeueHkz) & _
            "' WHERE (((ArtikelMakros.Haendler)='" & SqlText(strHkz) & _
            "') AND ((Exists (SELECT * FROM Artikel WHERE " & strWhere & " AND ArtikelMakros.ArtikelNr=Artikel.BestellNr AND ArtikelMakros.Haendler=Artikel.HKZ))));"
            CmdEdit.CommandText = strSql
            CmdEdit.ExecuteNonQuery()

            'Mit einer Oder Verknüpfung sind auch Nullwerte dabei und werden daher mit UPDATE STAR angefasst ...
            strWhere = WhereStringBasteln(strInfo, True)
            ' Applied directly to LagerKopf, so its own columns must satisfy the unqualified
            ' WHERE.
            strSql = "UPDATE LagerKopf SET LagerKopf.HKZ ='" & SqlText(strNeueHkz) & "' WHERE " & strWhere
            CmdEdit.CommandText = strSql
            CmdEdit.ExecuteNonQuery()

            ' Artikel moves last, after every statement that relies on its old dealer key.
            strSql = "UPDATE Artikel SET Artikel.HKZ ='" & SqlText(strNeueHkz) & "' WHERE " & strWhere
            CmdEdit.CommandText = strSql
            CmdEdit.ExecuteNonQuery()

            Me.Cursor = Cursors.Default
            EvrovanMsgBox.Show("Umorganisierung wurden durchgeführt", EvrovanMsgBoxStyle.PictureInformation)
        End If
    End Sub

    ''' <summary>
    ''' The permission check comes before any change.
    ''' </summary>
    Private Sub Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start.Click

        ' Berechtigung !!!!
        If Not Basis.ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Artikel_Bearbeiten) Then
            EvrovanMsgBox.Show("Sie haben nicht die Berechtigung um Artikel zu bearbeiten", EvrovanMsgBoxStyle.PictureInformation)
            Exit Sub
        End If

        ' WhereStringBasteln and WerteEintragen read only the text boxes, so each visible combo's
        ' text is copied into its partner text box first.
        If Me.cbxVon.Visible Then
            Me.tbxVon.Text = Me.cbxVon.Text
        End If

        If Me.cbxBis.Visible Then
            Me.tbxBis.Text = Me.cbxBis.Text
        End If

        If Me.cbxAktuell.Visible Then
            Me.tbxAktuell.Text = Me.cbxAktuell.Text
        End If

        If Me.cbxNeu.Visible Then
            Me.tbxNeu.Text = Me.cbxNeu.Text
        End If

        ' Case-insensitive match; only Umorganisieren takes the dealer-move path.
        If Not Me.Feldauswahl.SelectedItem = "Umorganisieren" Then
            WerteEintragen()
        Else
            Umorganisieren()
        End If

    End Sub

    ''' <summary>
    ''' Counts the articles matched by the current WHERE. It stays 0 when the query returns no table
    ''' or no row.
    ''' </summary>
    Private Function BetroffeneArtikelErmitteln() As Integer
        Dim strWhere As String
        Dim strMeldung As String
        strMeldung = ""
        strWhere = WhereStringBasteln(strMeldung)

        Dim cmd As New SqlCommand
        cmd.Connection = SqlConnector.GetSqlCon
        cmd.CommandTimeout = 3600
        cmd.CommandText = "SELECT count(Nummer) as AnzahlArtikel FROM Artikel Where " & strWhere
        Dim dta As DataTable = SqlConnector.GetData(cmd)
        Dim AnzahlArtikel As Integer = 0
        If Not dta Is Nothing AndAlso dta.Rows.Count > 0 Then
            AnzahlArtikel = UtilInt.NZ(dta.Rows(0).Item("AnzahlArtikel"), 0)
        End If
        BetroffeneArtikelErmitteln = UtilInt.NZ(AnzahlArtikel)
    End Function

    ''' <summary>
    ''' Stores the dealer after the standard initialisation, so Load marks it in the grid instead of
    ''' taking the first row.
    ''' </summary>
    Public Sub New(ByVal Hkz As String)
        Me.New
        m_HKZ = Hkz
    End Sub

    ''' <summary>
    ''' subStapel.SubForm gets a new ArtikelStapelBearbeiten instance once the designer controls
    ''' exist.
    ''' </summary>
    Public Sub New()

        InitializeComponent()
        Me.subStapel.SubForm = New ArtikelStapelBearbeiten
    End Sub

    ''' <summary>
    ''' Wert is an order number (BestellNr). For selection by Artikelnummer the matching
    ''' ArtikelNummer is looked up under the grid's dealer; any other selection leaves tb unchanged.
    ''' </summary>
    Private Sub AusgewähltenWertZuweisen(ByVal tb As Quatero.Controls.EvrovanTextBox, ByVal Wert As String)
        If IsStringLeer(Wert) Then Exit Sub

        Select Case Me.Selektion.SelectedItem
            Case "Bestellnummer"
                tb.Text = NZ(Wert, "")
            Case "Artikelnummer"
                tb.Text = Utilities.Artikel_GlobalVar.SqlConnector.DLookUp("ArtikelNummer", "Artikel", "HKZ='" & SqlText(Me.grdHändler.HKZ) & "' AND BestellNr='" & SqlText(NZ(Wert, "")) & "'")
        End Select

    End Sub

    ''' <summary>
    ''' The dialog may return another dealer. For the lower bound that dealer is adopted, and both
    ''' the grid and m_HKZ switch to it.
    ''' </summary>
    Private Sub btnSuchenVon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchenVon.Click
        Dim Artikel_FormularControls As New Artikel_FormularControls
        Dim Hkz As String = NZ(m_HKZ, "")
        Dim Wert As String = ""
        Artikel_FormularControls.Suchen_Dialog_GetArtikelKey(Hkz, Wert)

        If Not IsStringLeer(Hkz) Then
            grdHändler.HKZ = Hkz
            grdHändler.Refresh_Grid()
            m_HKZ = Hkz
        End If
        If Not IsStringLeer(Wert) Then
            AusgewähltenWertZuweisen(tbxVon, Wert)
        End If

    End Sub

    ''' <summary>
    ''' The upper bound must belong to the same dealer as m_HKZ, so a dealer change in the dialog is
    ''' refused.
    ''' </summary>
    Private Sub btnSuchenBis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchenBis.Click
        Dim Artikel_FormularControls As New Artikel_FormularControls
        Dim Hkz As String = NZ(m_HKZ, "")
        Dim Wert As String = ""
        Artikel_FormularControls.Suchen_Dialog_GetArtikelKey(Hkz, Wert)

        If Not IsStringLeer(Hkz) AndAlso m_HKZ <> Hkz Then
            EvrovanMsgBox.Show("Sie haben bei Ihrer Auswahl den Händler geändert - Dies ist beim 'Bis' Feld unzulässig", EvrovanMsgBoxStyle.PictureInformation)
            Exit Sub
        End If

        If Not IsStringLeer(Wert) Then
            AusgewähltenWertZuweisen(tbxBis, Wert)
        End If

    End Sub

    Private Sub chkReferenzArtikelAendern_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReferenzArtikelAendern.CheckedChanged

    End Sub

End Class
