' Lists, for the current article, supplier order heads (rows whose VorgangNr equals their
' AnfrageNr) in the upper grid, filtered by the status checkboxes. The lower grid lists the
' follow-up orders whose AnfrageNr points to the selected head, and both grids have quantity and
' Partie totals in their status labels. Load reads the saved checkbox preferences before the first
' query, because SetKrit builds the status filter from the checkboxes. Selecting a head row
' reloads the follow-up grid; for a status AO line it also fills an edit group whose save button
' writes Vormerken, Menge, Bemerkung, Rückmeldung and Partie back with a parameterized UPDATE.
' Double-clicks, buttons and popup menus open the selected head or follow-up order in the order
' book, and the current article is handed back to ArtikelMain on close and before the same article
' is shown again.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Belletra.Basis.Variables
Imports Quatero.Basis.WPF
Imports BelleTra.Artikel.Allgemein

''' <summary>
''' The IArtikelDetailForm members implemented here are ShowArtikel, SetDataChangesToMain,
''' RefreshAfterCancel and the Artikel and SqlRe properties.
''' </summary>
Public Class ArtikelDetailsBestellungen
    Implements IArtikelDetailForm

#Region "Deklaration"
    ''' <summary>
    ''' The article whose orders are listed; its ArtikelIdent goes into every query, and it is
    ''' replaced through ShowArtikel or the Artikel property.
    ''' </summary>
    Private m_Artikel As Artikel
    Private m_MainForm As ArtikelMain
    ''' <summary>
    ''' Result object set only through the SqlRe property; SetDataChangesToMain writes the head
    ''' grid's table into it when it is set.
    ''' </summary>
    Private m_SqlRe As SqlConnectResult
    ''' <summary>
    ''' Editable result from GetDataEdit behind the follow-up grid, replaced on each follow-up
    ''' reload.
    ''' </summary>
    Private m_SqlRe_Details As SqlConnectResult

    ''' <summary>
    ''' Order number, line number and status of the current follow-up row, filled by its
    ''' SelectionChanged handler and reset to 0 and empty when there is no row or a cell cannot be
    ''' read.
    ''' </summary>
    Private m_AktBestVorgangNr_Details As Long = 0
    Private m_AktBestLfdNr_Details As Integer = 0
    Private m_AktStatus_Details As String = ""

    ''' <summary>
    ''' The same three values for the head grid; checkCanEdit and the save button depend on them.
    ''' </summary>
    Private m_AktBestVorgangNr As Long = 0
    Private m_AktBestLfdNr As Integer = 0
    Private m_AktStatus As String = ""

    ''' <summary>
    ''' Cached status-filter preferences, read in initBestStatus; the matching property setters
    ''' persist a new value without updating these fields.
    ''' </summary>
    Private m_ArtikelInBEVorgaengen_AO As Boolean
    Private m_ArtikelInBEVorgaengen_BE As Boolean
    Private m_ArtikelInBEVorgaengen_LL As Boolean
    Private m_ArtikelInBEVorgaengen_LT As Boolean
    Private m_ArtikelInBEVorgaengen_LR As Boolean
    Private m_ArtikelInBEVorgaengen_SO As Boolean
    Private m_ArtikelInBEVorgaengen_SA As Boolean
    Private m_ArtikelInBEVorgaengen_XX As Boolean
    Private m_ArtikelInBEVorgaengen_R As Boolean

#End Region


#Region "Init"
    ''' <summary>
    ''' Only wires form behaviour and stores the article and main form; no data is queried until the
    ''' Load event.
    ''' </summary>
    Public Sub New(nArtikel As Artikel, nMainForm As ArtikelMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Automatische Farbanpassung des Formulars deaktiviert
        EvrovanFormAutoBackColorEnabled = False

        ' Formularcontrols automatisch enablen, wenn Formular enabled wird
        EvrovanFormControlsEnabledSetzen = True

        ' Formularcontrols nicht enablen, falls explizit ungewünscht
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.grdBestellungen)

        ' Mäusklicks auf Formular abfangen
        EvrovanFormMouseDownEnabled = True
        ' Right clicks on the form background are routed to Form_MouseDown, which opens the
        ' article tree's popup menu.
        EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Form_MouseDown

        ' Transparenter Hintergrund für das Formular
        Me.BackColor = Color.Transparent

        ' Formularcontrols, welche nicht automatisch (enabled = false) geändert werden dürfen
        ' (Zusätzlich zu denen aus den Symbolleisten und Men)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnNext)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnPrev)

        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_AO)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_BE)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_LL)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_LR)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_LT)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_R)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_SA)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_SA)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_SO)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_XX)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.chkMitBewegung)

        m_Artikel = nArtikel
        m_MainForm = nMainForm
    End Sub


    ''' <summary>
    ''' Order matters: initBestStatus sets the status checkboxes and chkMitBewegung from the saved
    ''' preferences before ShowArtikel runs the queries that read them; reversed, the first load
    ''' would filter by the designer defaults.
    ''' </summary>
    Private Sub ArtikelDetailsReservierungen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        initBestStatus()
        ShowArtikel()
    End Sub

    ''' <summary>
    ''' Hands the current article back to the main form when this form closes.
    ''' </summary>
    Private Sub ArtikelDetailsReservierungen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        SetDataChangesToMain()
    End Sub

    ''' <summary>
    ''' Reloads the grids for the article already held; passing Nothing skips the push of changes to
    ''' the main form and keeps m_Artikel.
    ''' </summary>
    Private Sub ShowArtikel()
        ShowArtikel(Nothing)
    End Sub

    ''' <summary>
    ''' When the main form is editing or creating and the same article is passed again, pending
    ''' changes are pushed to the main form first. A null argument keeps the current article, and in
    ''' every case both grids and totals are rebuilt by grdBestSetzen.
    ''' </summary>
    Public Sub ShowArtikel(nArtikel As Artikel) Implements IArtikelDetailForm.ShowArtikel
        ' Datenänderungen in Eigenschaft übertragen
        If m_Artikel IsNot Nothing AndAlso nArtikel IsNot Nothing Then
            ' Soll neuer Artikel angezeigt werden?
            If (m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Bearbeiten OrElse m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Anlegen) _
                AndAlso nArtikel.ArtikelIdent = m_Artikel.ArtikelIdent Then     ' nur wenn gleiche Artikel
                SetDataChangesToMain()
            End If
        End If

        If nArtikel IsNot Nothing Then
            m_Artikel = nArtikel
        End If


        grdBestSetzen()

    End Sub

    ''' <summary>
    ''' Loads the follow-up orders for the head row selected in grdBestellungen. These are lines of
    ''' the same article, not in status LÖ, whose AnfrageNr equals the selected VorgangNr while
    ''' their own VorgangNr differs. Example: selecting head 500 lists the lines of orders 501 and
    ''' 502 if their AnfrageNr is 500. Nothing happens while the main form has no article data or no
    ''' head row is selected; a VorgangNr not above 0 only shows a message.
    ''' </summary>
    Private Sub grdBestSetzen_Details_Setzen()
        If m_MainForm.bsArt.DataSource IsNot Nothing Then
            If Not grdBestellungen Is Nothing Then
                If (grdBestellungen).SelectedRows.Count > 0 Then
                    Dim lngVorgang As Integer = UtilInt.NZ((grdBestellungen).SelectedRows(0).Cells("VorgangNr").Value)
                    If lngVorgang > 0 Then
                        Dim strSQl As String


                        ' The LEFT JOIN on SonstKeys shows SonstKey instead of the delivery note
                        ' number where one exists; the Art condition below keeps lines with no
                        ' SonstKeys row or with Art 1.
                        strSQl = "SELECT ald.VorgangNr, ald.LfdNr, al.Status, al.BestellDatum, al.LieferDatum, al.RechnungDatum, isnull(alds.SonstKey, al.LieferScheinNr) as LieferScheinNr, al.RechnungNr, ald.Menge, ald.MengeZugewiesen, ald.Abholername, adr.SuchName, ald.Partie, alds.SonstKey, ald.vormerken,ald.Bemerkung,ald.Rückmeldung, isnull(ald.EinzelPreis,0) as VK FROM Artikel_LieferantBestellungen_Details AS ald INNER JOIN Artikel_LieferantBestellungen AS al ON ald.VorgangNr = al.VorgangNr " & _
                                            "INNER JOIN Adressen AS adr ON al.LieferantNr = adr.Nummer And adr.Gruppe = 3 LEFT OUTER JOIN Artikel_LieferantBestellungen_Details_SonstKeys AS alds ON ald.VorgangNr = alds.VorgangNr And ald.LfdNr = alds.LfdNr "
                        strSQl &= "WHERE "

                        ' With the movement option on, only lines with an assigned quantity above
                        ' 0 are listed; the totals from MengenSetzen_Details do not apply this
                        ' condition.
                        If chkMitBewegung.Checked Then
                            strSQl &= " isnull(ald.MengeZugewiesen,0) > 0 AND"
                        End If

                        strSQl &= " al.VOrgangNr<>al.AnfrageNr AND ald.ArtikelIdent=" & m_Artikel.ArtikelIdent & " And al.Status <> 'LÖ' AND  al.AnfrageNr=" & lngVorgang & " AND "
                        strSQl &= " isnull(alds.Art,1) = 1"
                        strSQl &= " ORDER BY ald.VorgangNr ASC"

                        m_SqlRe_Details = ArtikelConnect.SqlConnector.GetDataEdit(strSQl)
                        If m_SqlRe_Details IsNot Nothing Then
                            ' Grid and binding source are unbound before rebinding, and
                            ' AutoGenerateColumns is off so only the designer columns are shown.
                            grdBestellungen_Details.DataSource = Nothing
                            bsBestellungen_Details.DataSource = Nothing

                            bsBestellungen_Details.DataSource = m_SqlRe_Details.DataTable

                            bNavBestellungen_Details.BindingSource = bsBestellungen_Details

                            grdBestellungen_Details.AutoGenerateColumns = False
                            grdBestellungen_Details.DataSource = bsBestellungen_Details
                            ' The first row is selected only when the query returned rows.
                            If m_SqlRe_Details.DataTable IsNot Nothing AndAlso m_SqlRe_Details.DataTable.Rows.Count > 0 Then
                                grdBestellungen_Details.Rows(0).Selected = True
                            End If
                            grdBestellungen_Details.ReadOnly = True
                        End If
                        ' Totals are refreshed even when the query returned Nothing.
                        MengenSetzen_Details()
                    Else
                        MsgBox("Keine VorgangsNummer - Bitte Vorgang wälen")
                    End If


                End If

            End If
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the head grid for the current article: heads (VorgangNr equal to AnfrageNr), not in
    ''' status LÖ, with the statuses chosen by SetKrit. Both grids are cleared first. With at least
    ''' one head row, the first row is selected and its follow-ups are loaded; otherwise the
    ''' follow-up grid stays empty.
    ''' </summary>
    Private Sub grdBestSetzen()
        If Not m_MainForm.bsArt.DataSource Is Nothing Then

            ' Hier mal vorweg alle leere Sonstkeys raus
            ArtikelConnect.SqlConnector.RunSql("DELETE FROM Artikel_LieferantBestellungen_Details_SonstKeys where ISNULL(SonstKey,'') = ''", True, True, 30)

            ' Unlike the follow-up query, this one adds Rabatt multiplied by 100 and BestellMenge
            ' from the database function. The WHERE clause ends with an open "AND (" that SetKrit
            ' must close.
            Dim strSQl As String = "SELECT ald.VorgangNr, ald.LfdNr, al.Status, al.BestellDatum, al.LieferDatum, al.RechnungDatum, isnull(alds.SonstKey, al.LieferScheinNr) as LieferScheinNr, al.RechnungNr, ald.Menge, ald.MengeZugewiesen, ald.Abholername, adr.SuchName, ald.Partie, alds.SonstKey, ald.vormerken,ald.Bemerkung,ald.Rückmeldung, (isnull(ald.Rabatt,0) *100) as Rabatt,  dbo.Get_Artikel_BestVorgang_BestellMenge(al.VorgangNr,ald.Artikelident) AS BestellMenge, isnull(ald.EinzelPreis,0) as VK FROM Artikel_LieferantBestellungen_Details AS ald INNER JOIN Artikel_LieferantBestellungen AS al ON ald.VorgangNr = al.VorgangNr INNER JOIN Adressen AS adr ON al.LieferantNr = adr.Nummer And adr.Gruppe = 3 LEFT OUTER JOIN Artikel_LieferantBestellungen_Details_SonstKeys AS alds ON ald.VorgangNr = alds.VorgangNr And ald.LfdNr = alds.LfdNr "
            strSQl &= "WHERE al.VOrgangNr=al.AnfrageNr AND ald.ArtikelIdent=" & m_Artikel.ArtikelIdent & " And al.Status <> 'LÖ'  AND isnull(alds.Art,1) = 1 AND ("

            ' SetKrit appends the status alternatives and the closing bracket to this string in
            ' place (ByRef).
            SetKrit(strSQl)
            strSQl &= " ORDER BY ald.VorgangNr ASC"

            Dim tbl As DataTable
            ' Read into a local table, unlike the follow-up grid, which keeps its GetDataEdit
            ' result in a field.
            tbl = ArtikelConnect.SqlConnector.GetData(strSQl, False)
            If Not tbl Is Nothing Then
                grdBestellungen.DataSource = Nothing
                bsBestellungen.DataSource = Nothing

                grdBestellungen_Details.DataSource = Nothing
                bsBestellungen_Details.DataSource = Nothing

                bsBestellungen.DataSource = tbl
                bNavBestellungen.BindingSource = bsBestellungen

                grdBestellungen.AutoGenerateColumns = False
                grdBestellungen.DataSource = bsBestellungen
                If Not tbl Is Nothing AndAlso tbl.Rows.Count > 0 Then
                    ' The first head is selected and its follow-ups are loaded explicitly here.
                    grdBestellungen.Rows(0).Selected = True
                    grdBestSetzen_Details_Setzen()
                End If
            End If

            ' Runs even when the query returned Nothing, so the labels always match the current
            ' filter.
            MengenSetzen()

        End If
    End Sub

    ''' <summary>
    ''' Closes the "AND (" clause opened by the caller with one OR term per checked status box, in
    ''' the order AO, BE, LL, LT, LR, XX, SO, SA, R. The string must be at least 5 characters long,
    ''' since its last 2 and last 5 characters are inspected.
    ''' </summary>
    Private Sub SetKrit(ByRef strKOpfSQL As String)


        If check_Best_AO.Checked Then
            strKOpfSQL += " (al.Status = 'AO') OR"
        End If

        If check_Best_BE.Checked Then
            strKOpfSQL += " (al.Status = 'BE') OR"
        End If


        If check_Best_LL.Checked Then
            strKOpfSQL += " (al.Status = 'LL') OR"
        End If

        If check_Best_LT.Checked Then
            strKOpfSQL += " (al.Status = 'LT') OR"
        End If

        If check_Best_LR.Checked Then
            strKOpfSQL += " (al.Status = 'LR') OR"
        End If

        If check_Best_XX.Checked Then
            strKOpfSQL += " (al.Status = 'XX') OR"
        End If

        If check_Best_SO.Checked Then
            strKOpfSQL += " (al.Status = 'SO') OR"
        End If

        If check_Best_SA.Checked Then
            strKOpfSQL += " (al.Status = 'SA') OR"
        End If

        If check_Best_R.Checked Then
            ' Compared with = against the literal 'R*', so only that exact status value matches.
            strKOpfSQL += " (al.Status = 'R*') OR"
        End If


        ' Example: with AO and BE checked the tail is "AND ( (al.Status = 'AO') OR (al.Status =
        ' 'BE') OR"; the final "OR" is cut and " )" closes the bracket. With nothing checked the
        ' tail is still "AND (", and " 0=1)" makes the condition false, so no rows come back
        ' instead of the SQL being invalid.
        If strKOpfSQL.Substring(strKOpfSQL.Length - 2, 2) = "OR" Then
            strKOpfSQL = strKOpfSQL.Substring(0, strKOpfSQL.Length - 2)
            strKOpfSQL += " )"
        Else
            If strKOpfSQL.Substring(strKOpfSQL.Length - 5, 5) = "AND (" Then
                strKOpfSQL += " 0=1)"
            Else
                ' Reached only when the string ends neither with OR nor with the open bracket.
                strKOpfSQL += " )"
            End If
        End If


    End Sub


    ''' <summary>
    ''' Sums Menge and Partie over the follow-up lines of the selected head. It reads the selected
    ''' head row without checking for one; its only caller, grdBestSetzen_Details_Setzen, has
    ''' already ensured one is selected. The query has no SonstKeys join, Art condition or movement
    ''' filter, so the totals can cover more lines than the grid shows.
    ''' </summary>
    Private Sub MengenSetzen_Details()


        Dim lngVorgang As Integer = UtilInt.NZ((grdBestellungen).SelectedRows(0).Cells("VorgangNr").Value)
        Dim strSql As String

        strSql = "SELECT Sum(isnull(ald.Menge,0)) as MengeGesamt, Sum(isNull(ald.Partie,0)) as PartieGesamt FROM Artikel_LieferantBestellungen_Details AS ald INNER JOIN Artikel_LieferantBestellungen AS al ON ald.VorgangNr = al.VorgangNr " & _
            "INNER JOIN Adressen AS adr ON al.LieferantNr = adr.Nummer And adr.Gruppe = 3 "

        strSql &= "WHERE  al.VOrgangNr<>al.AnfrageNr And ald.ArtikelIdent=" & m_Artikel.ArtikelIdent & " And al.Status <> 'LÖ' AND al.AnfrageNr=" & lngVorgang

        Dim tblMenge As DataTable = ArtikelConnect.SqlConnector.GetData(strSql, False)

        ' SUM over no matching rows still returns one row with NULL values, and ToString of DBNull
        ' gives "", so the label shows 0. Example: a head without follow-ups yields MengeGesamt
        ' NULL and the text "0". The integer 0 becomes the text "0" by implicit conversion.
        If tblMenge Is Nothing Then
            tslbl_Menge_Details.Text = 0
            tslbl_Partie_Details.Text = 0
        Else

            If tblMenge.Rows.Count <> 0 Then
                If UtilString.NZ((tblMenge.Rows(0).Item("MengeGesamt").ToString), "") = "" Then
                    tslbl_Menge_Details.Text = 0
                Else
                    tslbl_Menge_Details.Text = tblMenge.Rows(0).Item("MengeGesamt").ToString
                End If

                If UtilString.NZ(tblMenge.Rows(0).Item("PartieGesamt").ToString, "") = "" Then
                    tslbl_Partie_Details.Text = 0
                Else
                    tslbl_Partie_Details.Text = tblMenge.Rows(0).Item("PartieGesamt").ToString
                End If
            Else
                tslbl_Menge_Details.Text = 0
                tslbl_Partie_Details.Text = 0
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same totals for the head rows, using the status filter from SetKrit but neither the
    ''' SonstKeys join nor the Art condition used by the head grid.
    ''' </summary>
    Private Sub MengenSetzen()


        Dim strSql As String

        strSql = "SELECT Sum(isnull(ald.Menge,0)) as MengeGesamt, Sum(isNull(ald.Partie,0)) as PartieGesamt FROM Artikel_LieferantBestellungen_Details AS ald INNER JOIN Artikel_LieferantBestellungen AS al ON ald.VorgangNr = al.VorgangNr " & _
            "INNER JOIN Adressen AS adr ON al.LieferantNr = adr.Nummer And adr.Gruppe = 3 "

        strSql &= "WHERE  al.VOrgangNr=al.AnfrageNr AND ald.ArtikelIdent=" & m_Artikel.ArtikelIdent & " And al.Status <> 'LÖ' AND ("

        SetKrit(strSql)


        Dim tblMenge As DataTable = ArtikelConnect.SqlConnector.GetData(strSql, False)

        If tblMenge Is Nothing Then
            tslbl_Menge.Text = 0
            tslbl_Partie.Text = 0
        Else

            If tblMenge.Rows.Count <> 0 Then
                If UtilString.NZ((tblMenge.Rows(0).Item("MengeGesamt").ToString), "") = "" Then
                    tslbl_Menge.Text = 0
                Else
                    tslbl_Menge.Text = tblMenge.Rows(0).Item("MengeGesamt").ToString
                End If

                If UtilString.NZ(tblMenge.Rows(0).Item("PartieGesamt").ToString, "") = "" Then
                    tslbl_Partie.Text = 0
                Else
                    tslbl_Partie.Text = tblMenge.Rows(0).Item("PartieGesamt").ToString
                End If
            Else
                tslbl_Menge.Text = 0
                tslbl_Partie.Text = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the article tree popup on a right click, only when the main form and its tree exist.
    ''' </summary>
    Private Sub Form_MouseDown(sender As Object, e As MouseEventArgs)
        If e.Button = MouseButtons.Right AndAlso m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
            m_MainForm.ArtikelBaum.CreatePopUpMenue(Me, False)
        End If
    End Sub

#End Region

#Region "Properties"
    ''' <summary>
    ''' EndEdit commits a pending edit in bsBestellungen. If a result object was assigned through
    ''' SqlRe, its DataTable is replaced with the binding source's table. The main form then
    ''' receives this form's article as its current article.
    ''' </summary>
    Public Sub SetDataChangesToMain() Implements IArtikelDetailForm.SetDataChangesToMain
        bsBestellungen.EndEdit()
        If m_SqlRe IsNot Nothing Then
            m_SqlRe.DataTable = bsBestellungen.DataSource
        End If
        m_MainForm.ArtikelCurrentArtikel = m_Artikel

    End Sub
    ''' <summary>
    ''' Rebuilds both grids from the database for the article already held.
    ''' </summary>
    Public Sub RefreshAfterCancel() Implements IArtikelDetailForm.RefreshAfterCancel
        ShowArtikel()
    End Sub


#End Region

#Region "Propertys"

    Public Property Artikel As Artikel Implements IArtikelDetailForm.Artikel
        Get
            Return m_Artikel
        End Get
        Set(nVal As Artikel)
            m_Artikel = nVal
        End Set
    End Property

    ''' <summary>
    ''' Gives access to the result object that SetDataChangesToMain writes the head table into.
    ''' </summary>
    Public Property SqlRe As SqlConnectResult Implements IArtikelDetailForm.SqlRe
        Get
            Return m_SqlRe
        End Get
        Set(nVal As SqlConnectResult)
            m_SqlRe = nVal
        End Set
    End Property

#End Region

#Region "Buttons"
    ''' <summary>
    ''' Steps the article tree back one node, only when the main form and its tree exist.
    ''' </summary>
    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
            m_MainForm.ArtikelBaum.SelectPrevNote()
        End If
    End Sub

    ''' <summary>
    ''' Steps the article tree forward one node under the same condition.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
            m_MainForm.ArtikelBaum.SelectNextNote()
        End If
    End Sub


#End Region

#Region "Prop Bestellstatusanzeige"

    ''' <summary>
    ''' The getter returns the value cached at load, while the setter only writes the stored
    ''' preference. A read after a set therefore returns the old value until initBestStatus runs
    ''' again. All nine status properties follow this pattern.
    ''' </summary>
    Public Property ArtikelInBEVorgaengen_AO As Boolean
        Get
            Return m_ArtikelInBEVorgaengen_AO
        End Get
        Set(nVal As Boolean)
            VorgabeBool.SaveVorgabewert("ArtikelInBEVorgaengen_AO", nVal)
        End Set
    End Property
    Public Property ArtikelInBEVorgaengen_BE As Boolean
        Get
            Return m_ArtikelInBEVorgaengen_BE
        End Get
        Set(nVal As Boolean)
            VorgabeBool.SaveVorgabewert("ArtikelInBEVorgaengen_BE", nVal)
        End Set
    End Property
    
    Public Property ArtikelInBEVorgaengen_LL As Boolean
        Get
            Return m_ArtikelInBEVorgaengen_LL
        End Get
        Set(nVal As Boolean)
            VorgabeBool.SaveVorgabewert("ArtikelInBEVorgaengen_LL", nVal)
        End Set
    End Property

    Public Property ArtikelInBEVorgaengen_LT As Boolean
        Get
            Return m_ArtikelInBEVorgaengen_LT
        End Get
        Set(nVal As Boolean)
            VorgabeBool.SaveVorgabewert("ArtikelInBEVorgaengen_LT", nVal)
        End Set
    End Property

    Public Property ArtikelInBEVorgaengen_LR As Boolean
        Get
            Return m_ArtikelInBEVorgaengen_LR
        End Get
        Set(nVal As Boolean)
            VorgabeBool.SaveVorgabewert("ArtikelInBEVorgaengen_LR", nVal)
        End Set
    End Property

    Public Property ArtikelInBEVorgaengen_SO As Boolean
        Get
            Return m_ArtikelInBEVorgaengen_SO
        End Get
        Set(nVal As Boolean)
            VorgabeBool.SaveVorgabewert("ArtikelInBEVorgaengen_SO", nVal)
        End Set
    End Property

    Public Property ArtikelInBEVorgaengen_SA As Boolean
        Get
            Return m_ArtikelInBEVorgaengen_SA
        End Get
        Set(nVal As Boolean)
            VorgabeBool.SaveVorgabewert("ArtikelInBEVorgaengen_SA", nVal)
        End Set
    End Property


    Public Property ArtikelInBEVorgaengen_XX As Boolean
        Get
            Return m_ArtikelInBEVorgaengen_XX
        End Get
        Set(nVal As Boolean)
            VorgabeBool.SaveVorgabewert("ArtikelInBEVorgaengen_XX", nVal)
        End Set
    End Property

    Public Property ArtikelInBEVorgaengen_R As Boolean
        Get
            Return m_ArtikelInBEVorgaengen_R
        End Get
        Set(nVal As Boolean)
            VorgabeBool.SaveVorgabewert("ArtikelInBEVorgaengen_R", nVal)
        End Set
    End Property
    ''' <summary>
    ''' Loads the nine status preferences (default False) into the cache fields and checkboxes, plus
    ''' the movement option. Setting Checked from code raises no MouseClick, so this neither saves
    ''' the values again nor triggers a reload.
    ''' </summary>
    Private Sub initBestStatus()
        m_ArtikelInBEVorgaengen_AO = VorgabeBool.GetVorgabewert("ArtikelInBEVorgaengen_AO", False)
        m_ArtikelInBEVorgaengen_BE = VorgabeBool.GetVorgabewert("ArtikelInBEVorgaengen_BE", False)
        m_ArtikelInBEVorgaengen_LL = VorgabeBool.GetVorgabewert("ArtikelInBEVorgaengen_LL", False)
        m_ArtikelInBEVorgaengen_LT = VorgabeBool.GetVorgabewert("ArtikelInBEVorgaengen_LT", False)
        m_ArtikelInBEVorgaengen_LR = VorgabeBool.GetVorgabewert("ArtikelInBEVorgaengen_LR", False)
        m_ArtikelInBEVorgaengen_SO = VorgabeBool.GetVorgabewert("ArtikelInBEVorgaengen_SO", False)
        m_ArtikelInBEVorgaengen_SA = VorgabeBool.GetVorgabewert("ArtikelInBEVorgaengen_SA", False)
        m_ArtikelInBEVorgaengen_XX = VorgabeBool.GetVorgabewert("ArtikelInBEVorgaengen_XX", False)
        m_ArtikelInBEVorgaengen_R = VorgabeBool.GetVorgabewert("ArtikelInBEVorgaengen_R", False)

        chkMitBewegung.Checked = VorgabeBool.GetVorgabewert("Artikel_Option_NurMitBewegungenAnzeigen", False)

        check_Best_AO.Checked = ArtikelInBEVorgaengen_AO
        check_Best_BE.Checked = ArtikelInBEVorgaengen_BE
        check_Best_LL.Checked = ArtikelInBEVorgaengen_LL
        check_Best_LT.Checked = ArtikelInBEVorgaengen_LT
        check_Best_LR.Checked = ArtikelInBEVorgaengen_LR
        check_Best_SO.Checked = ArtikelInBEVorgaengen_SO
        check_Best_SA.Checked = ArtikelInBEVorgaengen_SA
        check_Best_XX.Checked = ArtikelInBEVorgaengen_XX
        check_Best_R.Checked = ArtikelInBEVorgaengen_R

    End Sub
    ''' <summary>
    ''' One handler for all nine status boxes. On a left click it picks the preference by comparing
    ''' the sender's Name, stores the box's new state and rebuilds the grids with the changed
    ''' filter. By the time MouseClick fires, the click has already toggled Checked; toggles made
    ''' with the keyboard raise no MouseClick.
    ''' </summary>
    Private Sub check_Best_AO_MouseClick(sender As Object, e As MouseEventArgs) Handles check_Best_AO.MouseClick, _
                                                                                        check_Best_LL.MouseClick, _
                                                                                         check_Best_LT.MouseClick, _
                                                                                             check_Best_BE.MouseClick, _
                                                                                              check_Best_LR.MouseClick, _
                                                                                               check_Best_SO.MouseClick, _
                                                                                                check_Best_SA.MouseClick, _
                                                                                                 check_Best_R.MouseClick, _
                                                                                                  check_Best_XX.MouseClick

        If e.Button = System.Windows.Forms.MouseButtons.Left Then

            Select Case CType(sender, CheckBox).Name
                Case check_Best_AO.Name
                    ArtikelInBEVorgaengen_AO = check_Best_AO.Checked

                Case check_Best_BE.Name
                    ArtikelInBEVorgaengen_BE = check_Best_BE.Checked

                Case check_Best_LL.Name
                    ArtikelInBEVorgaengen_LL = check_Best_LL.Checked

                Case check_Best_LT.Name
                    ArtikelInBEVorgaengen_LT = check_Best_LT.Checked

                Case check_Best_LR.Name
                    ArtikelInBEVorgaengen_LR = check_Best_LR.Checked

                Case check_Best_SO.Name
                    ArtikelInBEVorgaengen_SO = check_Best_SO.Checked

                Case check_Best_SA.Name
                    ArtikelInBEVorgaengen_SA = check_Best_SA.Checked

                Case check_Best_XX.Name
                    ArtikelInBEVorgaengen_XX = check_Best_XX.Checked

                Case check_Best_R.Name
                    ArtikelInBEVorgaengen_R = check_Best_R.Checked

            End Select

            ' Datenanzeige aktualisieren
            grdBestSetzen()

        End If

    End Sub

#End Region

#Region "grdBestell"
    ''' <summary>
    ''' Header rows (index below 0) are ignored. A right click selects the row and opens a popup
    ''' whose entry opens the current head order.
    ''' </summary>
    Private Sub grdBestellungen_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdBestellungen.CellMouseDown

        If e.RowIndex < 0 Then
            Exit Sub
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            grdBestellungen.SelectRow(e.RowIndex)

            Dim Menue As New Quatero.Basis.Forms.PopUp(CType(grdBestellungen, Control))
            Menue.AddItem("Bestellvorgang öffnen", "Werkzeug", AddressOf OpenBestellvorgangAktVorgang)
            Menue.Show()

            Try
                ' Standard items receive the clicked cell's text; a null cell or a click in the
                ' row header column throws here, and the exception is swallowed.
                Belletra.Basis.clsUtils.addPopUpStandardItems(Menue, grdBestellungen.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString)
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' The same popup for the follow-up grid, opening the follow-up order; no standard items are
    ''' added.
    ''' </summary>
    Private Sub grdBestellungen_Details_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdBestellungen_Details.CellMouseDown

        If e.RowIndex < 0 Then
            Exit Sub
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            grdBestellungen_Details.SelectRow(e.RowIndex)

            Dim Menue As New Quatero.Basis.Forms.PopUp(CType(grdBestellungen_Details, Control))
            Menue.AddItem("Bestellvorgang öffnen", "Werkzeug", AddressOf OpenBestellvorgangAktVorgang_Details)
            Menue.Show()
        End If
    End Sub

    ''' <summary>
    ''' Selects the row, reloads its follow-ups and opens the head order; any exception is
    ''' swallowed.
    ''' </summary>
    Private Sub grdBestellungen_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdBestellungen.CellMouseDoubleClick
        Try
            If e.RowIndex >= 0 Then
                grdBestellungen.SelectRow(e.RowIndex)
                grdBestSetzen_Details_Setzen()
                OpenBestellvorgangAktVorgang()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the order of the double-clicked follow-up row; any exception is swallowed.
    ''' </summary>
    Private Sub grdBestellungen_Details_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdBestellungen_Details.CellMouseDoubleClick
        Try
            If e.RowIndex >= 0 Then
                grdBestellungen_Details.SelectRow(e.RowIndex)

                OpenBestellvorgangAktVorgang_Details()
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' "Details" selects the follow-up order number, and the empty string selects the head in
    ''' StartOpenBestellvorgangAktVorgang.
    ''' </summary>
    Private Sub OpenBestellvorgangAktVorgang_Details()
        StartOpenBestellvorgangAktVorgang("Details")
    End Sub

    Private Sub OpenBestellvorgangAktVorgang()
        StartOpenBestellvorgangAktVorgang("")
    End Sub
    ''' <summary>
    ''' With an empty Art and a head number above 0 the head order is opened; otherwise the
    ''' follow-up number is used if it is above 0. Example: Art "" with head 0 and follow-up 4711
    ''' opens 4711; with both at 0 nothing happens.
    ''' </summary>
    Private Sub StartOpenBestellvorgangAktVorgang(Art As String)
        Dim lngVorgang As Long = 0


        If UtilString.IsStringLeer(Art) AndAlso m_AktBestVorgangNr > 0 Then
            lngVorgang = m_AktBestVorgangNr
        ElseIf m_AktBestVorgangNr_Details > 0 Then
            lngVorgang = m_AktBestVorgangNr_Details
        End If
        If lngVorgang > 0 Then
            ' The .NET order book is used when enabled. Otherwise Access is used, either the
            ' running instance or a call through BelletraWpfAccessAufruf; errors on the Access
            ' path are swallowed.
            If Belletra.Basis.Variables.GlobalVar.DotNetAktiv_Bestellbuch Then
                ' The interop object is initialized with Registry.RegistryStr.RegistryFirma before
                ' the order number is passed, and Using disposes it afterwards.
                Using accAufruf As New Belletra.Bestellbuch.Access.InteropStart()
                    accAufruf.Init(Registry.RegistryStr.RegistryFirma)
                    accAufruf.OpenBestellbuchViaVorgangNr(lngVorgang)
                End Using
            Else
                If ArtikelConnect.isAccessAktiv Then
                    Try
                        If App.AccessApplication IsNot Nothing Then
                            App.AccessApplication.Run("ActivateAccess")
                            App.AccessApplication.Run("COM_BestellbuchFilterVorgangNr", lngVorgang)
                        Else
                            Dim accAufruf As New EvrovanWpfAccessAufruf()
                            accAufruf.RunFunctionWithArgs("COM_BestellbuchFilterVorgangNr", lngVorgang)
                        End If
                    Catch ex As Exception

                    End Try
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Reloads the follow-ups for the new head and stores its VorgangNr, LfdNr and Status. A failed
    ''' conversion, such as a DBNull cell, resets them, and checkCanEdit then shows or hides the
    ''' edit group.
    ''' </summary>
    Private Sub grdBestellungen_SelectionChanged(sender As Object, e As EventArgs) Handles grdBestellungen.SelectionChanged
        If Me.grdBestellungen.CurrentRow IsNot Nothing Then
            grdBestSetzen_Details_Setzen()
            Try
                m_AktBestVorgangNr = Me.grdBestellungen.CurrentRow.Cells("VorgangNr").Value
                m_AktBestLfdNr = Me.grdBestellungen.CurrentRow.Cells("LfdNr").Value
                m_AktStatus = Me.grdBestellungen.CurrentRow.Cells("Status").Value

            Catch ex As Exception
                m_AktBestVorgangNr = 0
                m_AktBestLfdNr = 0
                m_AktStatus = ""
            End Try
        Else
            ' LfdNr keeps its previous value here, but the empty status still makes checkCanEdit
            ' hide the edit group.
            m_AktBestVorgangNr = 0
            m_AktStatus = ""
        End If

        checkCanEdit()

    End Sub

    ''' <summary>
    ''' The edit group is shown only for a head line with status AO whose VorgangNr and LfdNr are
    ''' both above 0 and match exactly one detail row; its fields are filled from that row. Every
    ''' other case hides the group.
    ''' </summary>
    Private Sub checkCanEdit()

        If m_AktStatus = "AO" Then
            Dim dtAo As DataTable = Nothing
            If ((m_AktBestLfdNr > 0) And (m_AktBestVorgangNr > 0)) Then
                dtAo = ArtikelConnect.SqlConnector.GetData("SELECT * FROM Artikel_LieferantBestellungen_Details WHERE VorgangNr=" & m_AktBestVorgangNr & " AND LfdNr=" & m_AktBestLfdNr, False)
            End If


            If (Not dtAo Is Nothing) AndAlso dtAo.Rows.Count = 1 Then
                grpEditData.Visible = True

                check_Vorgemerkt.Checked = UtilBool.NZ(dtAo.Rows(0)("Vormerken"))
                txt_Menge.Text = UtilString.NZ(dtAo.Rows(0)("Menge"))
                txt_Bemerkung.Text = UtilString.NZ(dtAo.Rows(0)("Bemerkung"))
                txt_MeldeNr.Text = UtilString.NZ(dtAo.Rows(0)("Rückmeldung"))
                txt_Partie.Text = UtilString.NZ(dtAo.Rows(0)("Partie"))


            Else
                grpEditData.Visible = False
            End If
        Else
            grpEditData.Visible = False
        End If
    End Sub

    Private Sub cmdBestellungOeffnen_Click(sender As Object, e As EventArgs) Handles cmdBestellungOeffnen.Click
        OpenBestellvorgangAktVorgang()
    End Sub

    ''' <summary>
    ''' Checks Menge and Partie with IsNumeric and shows one message per invalid field. It then
    ''' updates the selected line by VorgangNr and LfdNr. Success shows a push notice and reloads
    ''' the grids; a failed execution is logged as a warning and reported.
    ''' </summary>
    Private Sub cmd_SaveBestelldaten_Click(sender As Object, e As EventArgs) Handles cmd_SaveBestelldaten.Click

        Dim isOK As Boolean = True

        If IsNumeric(txt_Menge.Text) = False Then
            MsgBox("Menge kann nicht abgspeichert werden, ungültiges Zahlenformat!")
            isOK = False
        End If

        If IsNumeric(txt_Partie.Text) = False Then
            MsgBox("Partie kann nicht abgspeichert werden, ungültiges Zahlenformat!")
            isOK = False
        End If

        ' Repeats checkCanEdit's status and number conditions, so the update targets the AO line
        ' whose values were loaded into the edit group.
        If m_AktBestLfdNr > 0 And m_AktBestVorgangNr > 0 And m_AktStatus = "AO" And isOK Then
            Dim sqlCmd As SqlClient.SqlCommand = ArtikelConnect.SqlConnector.CreateSqlCommand

            sqlCmd.CommandText = "UPDATE Artikel_LieferantBestellungen_Details SET Vormerken=@Vormerken, Menge=@Menge, Bemerkung=@Bemerkung, Rückmeldung=@Rückmeldung, Partie=@Partie WHERE VorgangNr=@VorgangNr AND LfdNr=@LfdNr"
            sqlCmd.Parameters.Add("@VorgangNr", SqlDbType.Int).Value = m_AktBestVorgangNr
            sqlCmd.Parameters.Add("@LfdNr", SqlDbType.Int).Value = m_AktBestLfdNr
            sqlCmd.Parameters.Add("@Vormerken", SqlDbType.Bit).Value = check_Vorgemerkt.Checked
            ' Menge and Partie are passed as text and converted to Float and Int when the command
            ' runs; a decimal Partie passes IsNumeric but fails that conversion and ends in the
            ' Catch below.
            sqlCmd.Parameters.Add("@Menge", SqlDbType.Float).Value = txt_Menge.Text
            sqlCmd.Parameters.Add("@Partie", SqlDbType.Int).Value = txt_Partie.Text
            sqlCmd.Parameters.Add("Bemerkung", SqlDbType.NVarChar, 30).Value = txt_Bemerkung.Text
            sqlCmd.Parameters.Add("Rückmeldung", SqlDbType.NVarChar, 20).Value = txt_MeldeNr.Text

            Try
                sqlCmd.ExecuteNonQuery()
                clsPushNotification.showPushInfo("Daten wurden abgespeichert", 10)

                grdBestSetzen()
            Catch ex As Exception
                Logging.Anlegen("Artikel - Bestellung bearbeiten Fehler - " & ex.Message, Logging.LibrasModul.ArtikelStamm, Logging.Wichtigkeit.Warnung, Logging.LogEintragDebugLevel.Normal)
                MsgBox("Fehler beim speichern der Informationen.")
            End Try
        End If
    End Sub
#End Region


    Private Sub cmdBestellungOeffnen_Details_Click(sender As Object, e As EventArgs) Handles cmdBestellungOeffnen_Details.Click
        OpenBestellvorgangAktVorgang_Details()
    End Sub

    ''' <summary>
    ''' Stores the current follow-up row's order, line and status, read through the designer column
    ''' names; unreadable values or no current row reset them to 0 and empty.
    ''' </summary>
    Private Sub grdBestellungen_Details_SelectionChanged(sender As Object, e As EventArgs) Handles grdBestellungen_Details.SelectionChanged
        If Me.grdBestellungen_Details.CurrentRow IsNot Nothing Then
            Try
                m_AktBestVorgangNr_Details = Me.grdBestellungen_Details.CurrentRow.Cells("clmVorgangNr_Details").Value
                m_AktBestLfdNr_Details = Me.grdBestellungen_Details.CurrentRow.Cells("clmLfdNr_Details").Value
                m_AktStatus_Details = Me.grdBestellungen_Details.CurrentRow.Cells("clmStatus_Details").Value

            Catch ex As Exception
                m_AktBestVorgangNr_Details = 0
                m_AktBestLfdNr_Details = 0
                m_AktStatus_Details = ""

            End Try
        Else
            m_AktBestVorgangNr_Details = 0
            m_AktBestLfdNr_Details = 0
            m_AktStatus_Details = ""

        End If
    End Sub

    ''' <summary>
    ''' Saves the movement option and rebuilds both grids; only the follow-up query applies it.
    ''' </summary>
    Private Sub chkMitBewegung_MouseClick(sender As Object, e As MouseEventArgs) Handles chkMitBewegung.MouseClick
        VorgabeBool.SaveVorgabewert("Artikel_Option_NurMitBewegungenAnzeigen", chkMitBewegung.Checked)

        grdBestSetzen()
    End Sub

    ''' <summary>
    ''' Updates the selection sum label from the follow-up grid's selected rows, passing the column
    ''' names PosVK and clmMenge_Details.
    ''' </summary>
    Private Sub grdBestellung_DetailsMultiSelectChanged(sender As Object, e As EventArgs) _
        Handles grdBestellungen_Details.MultiSelectChanged, _
                grdBestellungen_Details.SelectionChanged

        lbl_Selektierte_Summe_Details.Text = Artikel.GridSelektierteZeilenSummieren(grdBestellungen_Details, "PosVK", "clmMenge_Details", "")

    End Sub
    ''' <summary>
    ''' The same for the head grid with VK and clmBestellMenge; SelectionChanged runs this alongside
    ''' grdBestellungen_SelectionChanged.
    ''' </summary>
    Private Sub grdBestellung_MultiSelectChanged(sender As Object, e As EventArgs) _
        Handles grdBestellungen.MultiSelectChanged, _
                grdBestellungen.SelectionChanged

        lbl_Markierte_Summe.Text = Artikel.GridSelektierteZeilenSummieren(grdBestellungen, "VK", "clmBestellMenge", "")
    End Sub
End Class
