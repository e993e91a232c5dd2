' Shows every supplier-order line for one article in a grid, filtered by status checkboxes and an
' option to show only lines with an assigned quantity. On load, saved user defaults fill the
' checkboxes. The grid query and the totals query both get their status filter from SetKrit, so
' the grid and the quantity and Partie totals in the status labels always match. Selecting a row
' stores its VorgangNr, LfdNr and status; for status 'AO' an edit panel loads that detail row and
' can write it back, after which the grid reloads. The interface members let the main article form
' push a new article, pull pending grid changes and refresh after a cancel.
Imports System.Windows.Forms
Imports Quatero.Basis.Datenbank
Imports Microsoft.Office.Interop
Imports BelleTra.Artikel.Allgemein

Public Class ArtikelDetailsBestellungen_Alles
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikelDetailForm

    ''' <summary>
    ''' The article whose order lines are listed. It is set in the constructor, replaced by
    ''' ShowArtikel or the Artikel property, and read by both queries.
    ''' </summary>
    Private m_Artikel As Artikel
    ''' <summary>
    ''' Owning main form. It provides the view mode, the article binding source, the tree used for
    ''' navigation and popups, and receives the current article from SetDataChangesToMain.
    ''' </summary>
    Private m_MainForm As ArtikelMain
    ''' <summary>
    ''' Editable result behind the grid, replaced on every grdBestSetzen run. It is exposed through
    ''' SqlRe, and SetDataChangesToMain writes the binding source's table back into it.
    ''' </summary>
    Private m_SqlRe As Quatero.Basis.Datenbank.SqlConnectResult

    Private m_SqlRe_Details As Quatero.Basis.Datenbank.SqlConnectResult

    ''' <summary>
    ''' Cached filter states, one per status checkbox. initBestStatus fills them from the user
    ''' defaults, and the matching properties return them.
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


    Private m_AktBestVorgangNr_Details As Long = 0
    Private m_AktBestLfdNr_Details As Integer = 0
    Private m_AktStatus_Details As String = ""

    ''' <summary>
    ''' Keys and status of the grid's current row, written by grdBestellungen_SelectionChanged.
    ''' checkCanEdit, the save button and the open-order actions read them; 0 and "" mean no usable
    ''' row.
    ''' </summary>
    Private m_AktBestVorgangNr As Long = 0
    Private m_AktBestLfdNr As Integer = 0
    Private m_AktStatus As String = ""

    Public Sub New(nArtikel As Artikel, nMainForm As ArtikelMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.EvrovanFormAutoBackColorEnabled = False
        ' The grid, the navigation buttons, the filter checkboxes and chkMitBewegung are added
        ' below to ControlsDoNotEnabledSetzen, the exclusion list of the base form's
        ' control-enabling option switched on here.
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.grdBestellungen)

        Me.EvrovanFormMouseDownEnabled = True
        ' A right click on the form background reaches Form_MouseDown through the base form's
        ' mouse-down option.
        Me.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Me.Form_MouseDown
        Me.BackColor = Color.Transparent

        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnNext)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnPrev)

        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_AO)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_BE)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_LL)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_LR)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_LT)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_R)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_SA)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_SA)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_SO)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_Best_XX)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.chkMitBewegung)


        m_Artikel = nArtikel
        m_MainForm = nMainForm

    End Sub

    ''' <summary>
    ''' Order matters: the checkboxes must hold the saved filter before ShowArtikel builds the first
    ''' query, because SetKrit reads them.
    ''' </summary>
    Private Sub ArtikelDetailsReservierungen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        initBestStatus()
        ShowArtikel()
    End Sub

    ''' <summary>
    ''' Pushes the grid state and current article back to the main form when this view closes.
    ''' </summary>
    Private Sub ArtikelDetailsReservierungen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SetDataChangesToMain()
    End Sub

    ''' <summary>
    ''' A Nothing argument keeps the current article and just reloads the grid; Load and
    ''' RefreshAfterCancel use this.
    ''' </summary>
    Private Sub ShowArtikel()
        Call ShowArtikel(Nothing)
    End Sub

    Public Sub ShowArtikel(nArtikel As Artikel) Implements IArtikelDetailForm.ShowArtikel
        ' In edit or create mode, if the same article is shown again, pending grid edits and the
        ' article are first handed to the main form, so the reload does not start from a stale
        ' state.
        If m_Artikel IsNot Nothing AndAlso nArtikel IsNot Nothing AndAlso (m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Bearbeiten OrElse m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Anlegen) Then
            If nArtikel.ArtikelIdent = m_Artikel.ArtikelIdent Then
                Call SetDataChangesToMain()
            End If
        End If
        ' A Nothing argument leaves m_Artikel unchanged, so the reload below uses the previous
        ' article.
        If nArtikel IsNot Nothing Then
            m_Artikel = nArtikel
        End If

        Call grdBestSetzen()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid and totals for m_Artikel. Nothing is loaded while the main form's article
    ''' binding source has no data source.
    ''' </summary>
    Private Sub grdBestSetzen()

        If m_MainForm.bsArt.DataSource IsNot Nothing Then

            ' Rows with a null or empty SonstKey are removed before the query below joins that
            ' table, so they cannot show up as joined key rows.
            ArtikelConnect.SqlConnector.RunSql("DELETE FROM Artikel_LieferantBestellungen_Details_SonstKeys where ISNULL(SonstKey,'') = ''", True, True, 30)


            ' One grid row per detail line and joined SonstKeys row, or one row with a null
            ' SonstKey when none exists. LieferScheinNr takes the largest Art 1 key of the line.
            ' MA_Bestellt and MA_Wareneingang take the largest Art 2 and Art 1 SonstDaten values
            ' of the order, or "" if none. Rabatt is scaled by 100, so a stored 0.05 shows as 5.
            ' Only suppliers in address group 3 join.
            Dim strSQL As String = "SELECT ald.VorgangNr, ald.LfdNr, al.Status, al.BestellDatum, al.LieferDatum, al.RechnungDatum, 
                         Isnull((SELECT Max(SonstKey) FROM Artikel_LieferantBestellungen_Details_SonstKeys Where VorgangNr = ald.VorgangNr AND LfdNr = ald.LfdNr And Art = 1),'')  as LieferScheinNr, 
                         al.RechnungNr, ald.Menge, ald.MengeZugewiesen, ald.Abholername, adr.SuchName, ald.Partie, alds.SonstKey, 
                         ald.vormerken,(isnull(ald.Rabatt,0)*100) as Rabatt, ald.UnserZeichen, ald.Rückmeldung,
                         isnull((SELECT Max(Cast (Wert as nvarchar(1000))) FROM Artikel_LieferantBestellungen_SonstDaten where VorgangNr= ald.VorgangNr and Art = 2 ), '') as MA_Bestellt,
                         isnull((SELECT Max(Cast (Wert as nvarchar(1000))) FROM Artikel_LieferantBestellungen_SonstDaten where VorgangNr= ald.VorgangNr and Art = 1 ), '') as MA_Wareneingang
                         FROM Artikel_LieferantBestellungen_Details AS ald INNER JOIN 
                         Artikel_LieferantBestellungen AS al ON ald.VorgangNr = al.VorgangNr INNER JOIN
                         Adressen AS adr ON al.LieferantNr = adr.Nummer And adr.Gruppe = 3 LEFT OUTER JOIN
                         Artikel_LieferantBestellungen_Details_SonstKeys AS alds ON ald.VorgangNr = alds.VorgangNr And ald.LfdNr = alds.LfdNr"

            ' Orders with status 'LÖ' are always excluded, whatever the checkboxes say. The open "
            ' AND (" added next is the suffix SetKrit expects.
            strSQL += String.Format(" WHERE ald.ArtikelIdent={0} AND al.Status <> 'LÖ' ", m_Artikel.ArtikelIdent)

            strSQL += " AND ("

            Call SetKrit(strSQL)

            ' With chkMitBewegung checked, only lines with a positive assigned quantity are kept;
            ' a null quantity counts as 0.
            If Me.chkMitBewegung.Checked Then
                strSQL += " AND isnull(ald.MengeZugewiesen,0) > 0 "
            End If

            strSQL += " ORDER BY ald.VorgangNr ASC"

            m_SqlRe = ArtikelConnect.SqlConnector.GetDataEdit(strSQL)

            If m_SqlRe IsNot Nothing Then

                ' The grid and binding source are detached before the new table is attached, so
                ' the grid never stays bound to the previous result.
                grdBestellungen.DataSource = Nothing

                bsBestellungen.DataSource = Nothing

                bsBestellungen.DataSource = m_SqlRe.DataTable

                bNavBestellungen.BindingSource = bsBestellungen

                ' With column generation off, only the designer-defined grid columns are shown,
                ' bound by their property names.
                grdBestellungen.AutoGenerateColumns = False
                grdBestellungen.DataSource = bsBestellungen

                ' Selects the first row when there is data, which triggers SelectionChanged and so
                ' refreshes the current keys and the edit panel.
                If m_SqlRe.DataTable IsNot Nothing AndAlso m_SqlRe.DataTable.Rows.Count > 0 Then
                    grdBestellungen.Rows(0).Selected = True
                End If

                grdBestellungen.ReadOnly = True
            End If
            ' Totals are recomputed even if the grid query returned Nothing, using the same
            ' filters.
            Call MengenSetzen()

        End If

    End Sub

    ''' <summary>
    ''' Closes the status group that the caller opened with " AND (". Each checked box adds one OR
    ''' term, and the trailing "OR" is then cut and ")" appended. Example: AO and BE checked gives
    ''' "... AND ( (al.Status = 'AO') OR (al.Status = 'BE') )". With no box checked the string still
    ''' ends in "AND (", so " 0=1)" is appended and the query returns no rows. The string must be at
    ''' least five characters long for the suffix checks.
    ''' </summary>
    Private Sub SetKrit(ByRef strKOpfSQL As String)

        If check_Best_AO.Checked Then
            strKOpfSQL = strKOpfSQL & " (al.Status = 'AO') OR"

        End If
        If check_Best_BE.Checked Then
            strKOpfSQL = strKOpfSQL & " (al.Status = 'BE') OR"

        End If
        If check_Best_LL.Checked Then
            strKOpfSQL = strKOpfSQL & " (al.Status = 'LL') OR"

        End If
        If check_Best_LT.Checked Then
            strKOpfSQL = strKOpfSQL & " (al.Status = 'LT') OR"

        End If
        If check_Best_LR.Checked Then
            strKOpfSQL = strKOpfSQL & " (al.Status = 'LR') OR"

        End If
        If check_Best_XX.Checked Then
            strKOpfSQL = strKOpfSQL & " (al.Status = 'XX') OR"

        End If
        If check_Best_SO.Checked Then
            strKOpfSQL = strKOpfSQL & " (al.Status = 'SO') OR"

        End If
        If check_Best_SA.Checked Then
            strKOpfSQL = strKOpfSQL & " (al.Status = 'SA') OR"

        End If
        If check_Best_R.Checked Then
            ' The R checkbox matches the literal status value 'R*'.
            strKOpfSQL = strKOpfSQL & " (al.Status = 'R*') OR"

        End If

        If strKOpfSQL.Substring(strKOpfSQL.Length - 2, 2) = "OR" Then
            strKOpfSQL = strKOpfSQL.Substring(0, strKOpfSQL.Length - 2)
            strKOpfSQL = strKOpfSQL & " )"
        Else
            ' Reached only when no term was added; the final else handles a caller string that did
            ' not end with "AND (".
            If strKOpfSQL.Substring(strKOpfSQL.Length - 5, 5) = "AND (" Then
                strKOpfSQL = strKOpfSQL & " 0=1)"
            Else
                strKOpfSQL = strKOpfSQL & " )"
            End If
        End If

    End Sub


    ''' <summary>
    ''' Sums Menge and Partie over the same lines the grid shows, using SetKrit and the same
    ''' movement filter, but without the SonstKeys join, so each detail line counts once.
    ''' </summary>
    Private Sub MengenSetzen()
        Dim strSQL As String

        strSQL = "SELECT Sum(isnull(ald.Menge,0)) as MengeGesamt, Sum(isNull(ald.Partie,0)) as PartieGesamt FROM Artikel_LieferantBestellungen_Details AS ald INNER JOIN Artikel_LieferantBestellungen AS al ON ald.VorgangNr = al.VorgangNr "
        strSQL &= "WHERE ald.ArtikelIdent=" & m_Artikel.ArtikelIdent & " And al.Status <> 'LÖ' AND ("

        Call SetKrit(strSQL)

        If chkMitBewegung.Checked Then
            strSQL &= " AND isnull(ald.MengeZugewiesen,0) > 0 "
        End If

        Dim Dt As System.Data.DataTable = ArtikelConnect.SqlConnector.GetData(strSQL, False)

        ' With no result table both labels show 0.
        If Dt Is Nothing Then
            tslbl_Menge.Text = CStr(0)
            tslbl_Partie.Text = CStr(0)
            Exit Sub
        End If

        If Dt.Rows.Count <> 0 Then

            ' SUM over zero matching lines returns NULL, which ToString turns into "" and which is
            ' then shown as 0. For example, with no box checked, " 0=1" matches nothing and both
            ' labels read 0.
            If Quatero.Basis.Datentypen.UtilString.NZ(Dt.Rows(0).Item("MengeGesamt").ToString, "") = "" Then
                tslbl_Menge.Text = CStr(0)
            Else
                tslbl_Menge.Text = Dt.Rows(0).Item("MengeGesamt").ToString
            End If

            If Quatero.Basis.Datentypen.UtilString.NZ(Dt.Rows(0).Item("PartieGesamt").ToString, "") = "" Then
                tslbl_Partie.Text = CStr(0)
            Else
                tslbl_Partie.Text = Dt.Rows(0).Item("PartieGesamt").ToString
            End If
        Else
            tslbl_Menge.Text = CStr(0)
            tslbl_Partie.Text = CStr(0)
        End If

    End Sub

    '--- Interface ------ |
    '---------------------

    Private Sub Form_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        ' A right click opens the article tree's popup menu for this form, if the main form has a
        ' tree.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
                m_MainForm.ArtikelBaum.CreatePopUpMenue(Me, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' EndEdit commits any pending grid edit into the table before it is copied back to m_SqlRe.
    ''' The current article is then handed to the main form.
    ''' </summary>
    Public Sub SetDataChangesToMain() Implements IArtikelDetailForm.SetDataChangesToMain

        bsBestellungen.EndEdit()
        If m_SqlRe IsNot Nothing Then
            m_SqlRe.DataTable = CType(bsBestellungen.DataSource, System.Data.DataTable)
        End If

        '' Weitergeben
        m_MainForm.ArtikelCurrentArtikel = m_Artikel

    End Sub

    Public Sub RefreshAfterCancel() Implements IArtikelDetailForm.RefreshAfterCancel
        Call ShowArtikel()
    End Sub

    ''' <summary>
    ''' Setting this does not reload the grid; ShowArtikel does that.
    ''' </summary>
    Public Property Artikel As Artikel Implements IArtikelDetailForm.Artikel
        Get
            Return m_Artikel
        End Get
        Set(value As Artikel)
            m_Artikel = value
        End Set
    End Property

    Public Property SqlRe() As Quatero.Basis.Datenbank.SqlConnectResult Implements IArtikelDetailForm.SqlRe
        Get
            Return m_SqlRe
        End Get
        Set(value As Quatero.Basis.Datenbank.SqlConnectResult)
            m_SqlRe = value
        End Set
    End Property

    ''' <summary>
    ''' Moves the main form's article tree to the previous node; btnNext moves to the next one.
    ''' </summary>
    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
            m_MainForm.ArtikelBaum.SelectPrevNote()
        End If
    End Sub
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
            m_MainForm.ArtikelBaum.SelectNextNote()
        End If
    End Sub

    ''' <summary>
    ''' The getter returns the field cached by initBestStatus. The setter writes the user default
    ''' under the "_Alles_AO" key, which initBestStatus reads on the next load. The other status
    ''' properties below follow the same pattern with their own keys.
    ''' </summary>
    Public Property ArtikelInBEVorgaengen_AO() As Boolean
        Get
            Return m_ArtikelInBEVorgaengen_AO
        End Get
        Set(value As Boolean)           '' Benutzervorgaven
            Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("ArtikelInBEVorgaengen_Alles_AO", value)
        End Set
    End Property

    Public Property ArtikelInBEVorgaengen_BE() As Boolean
        Get
            Return m_ArtikelInBEVorgaengen_BE
        End Get
        Set(value As Boolean)    '' Benutzervorgaven
            Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("ArtikelInBEVorgaengen_Alles_BE", value)
        End Set
    End Property

    Public Property ArtikelInBEVorgaengen_LL() As Boolean
        Get
            Return m_ArtikelInBEVorgaengen_LL
        End Get
        Set(value As Boolean)    '' Benutzervorgaven
            Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("ArtikelInBEVorgaengen_Alles_LL", value)
        End Set
    End Property

    Public Property ArtikelInBEVorgaengen_LT() As Boolean
        Get
            Return m_ArtikelInBEVorgaengen_LT
        End Get
        Set(value As Boolean)    '' Benutzervorgaven
            Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("ArtikelInBEVorgaengen_Alles_LT", value)
        End Set
    End Property

    Public Property ArtikelInBEVorgaengen_LR() As Boolean
        Get
            Return m_ArtikelInBEVorgaengen_LR
        End Get
        Set(value As Boolean)    '' Benutzervorgaven
            Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("ArtikelInBEVorgaengen_Alles_LR", value)
        End Set
    End Property

    Public Property ArtikelInBEVorgaengen_SO() As Boolean
        Get
            Return m_ArtikelInBEVorgaengen_SO
        End Get
        Set(value As Boolean)
            Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("ArtikelInBEVorgaengen_Alles_SO", value)
        End Set
    End Property

    Public Property ArtikelInBEVorgaengen_SA() As Boolean
        Get
            Return m_ArtikelInBEVorgaengen_SA
        End Get
        Set(value As Boolean)
            Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("ArtikelInBEVorgaengen_Alles_SA", value)

        End Set
    End Property

    Public Property ArtikelInBEVorgaengen_XX() As Boolean
        Get
            Return m_ArtikelInBEVorgaengen_XX
        End Get
        Set(value As Boolean)
            Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("ArtikelInBEVorgaengen_Alles_XX", value)

        End Set
    End Property

    Public Property ArtikelInBEVorgaengen_R() As Boolean
        Get
            Return m_ArtikelInBEVorgaengen_R
        End Get
        Set(value As Boolean)
            Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("ArtikelInBEVorgaengen_Alles_R", value)
        End Set
    End Property

    ''' <summary>
    ''' All filters default to False when no user default is stored, so the first run shows no rows
    ''' until a box is checked.
    ''' </summary>
    Private Sub initBestStatus()    '' Benutzervorgaven
        m_ArtikelInBEVorgaengen_AO = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("ArtikelInBEVorgaengen_Alles_AO", False)
        m_ArtikelInBEVorgaengen_BE = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("ArtikelInBEVorgaengen_Alles_BE", False)
        m_ArtikelInBEVorgaengen_LL = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("ArtikelInBEVorgaengen_Alles_LL", False)
        m_ArtikelInBEVorgaengen_LT = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("ArtikelInBEVorgaengen_Alles_LT", False)
        m_ArtikelInBEVorgaengen_LR = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("ArtikelInBEVorgaengen_Alles_LR", False)
        m_ArtikelInBEVorgaengen_SO = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("ArtikelInBEVorgaengen_Alles_SO", False)
        m_ArtikelInBEVorgaengen_SA = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("ArtikelInBEVorgaengen_Alles_SA", False)
        m_ArtikelInBEVorgaengen_XX = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("ArtikelInBEVorgaengen_Alles_XX", False)
        m_ArtikelInBEVorgaengen_R = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("ArtikelInBEVorgaengen_Alles_R", False)

        ' If the stored value differs from the current state, CheckedChanged fires here; it saves
        ' the value again and already loads the grid once before ShowArtikel runs.
        Me.chkMitBewegung.Checked = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Artikel_Option_NurMitBewegungenAnzeigen_Alles", False)

        ' The checkboxes are set through the properties, so they read the fields loaded just
        ' above.
        Me.check_Best_AO.Checked = Me.ArtikelInBEVorgaengen_AO
        Me.check_Best_BE.Checked = Me.ArtikelInBEVorgaengen_BE
        Me.check_Best_LL.Checked = Me.ArtikelInBEVorgaengen_LL
        Me.check_Best_LT.Checked = Me.ArtikelInBEVorgaengen_LT
        Me.check_Best_LR.Checked = Me.ArtikelInBEVorgaengen_LR
        Me.check_Best_SO.Checked = Me.ArtikelInBEVorgaengen_SO
        Me.check_Best_SA.Checked = Me.ArtikelInBEVorgaengen_SA
        Me.check_Best_XX.Checked = Me.ArtikelInBEVorgaengen_XX
        Me.check_Best_R.Checked = Me.ArtikelInBEVorgaengen_R
    End Sub

    ''' <summary>
    ''' Shared handler for all nine status boxes. The clicked box is identified by its Name, its new
    ''' state is saved as a user default, and the grid reloads. Only left mouse clicks are handled,
    ''' so toggling a box by keyboard neither saves nor reloads.
    ''' </summary>
    Private Sub check_Best_AO_MouseClick(sender As Object, e As MouseEventArgs) _
        Handles check_Best_SA.MouseClick, check_Best_SO.MouseClick, check_Best_XX.MouseClick, check_Best_R.MouseClick, check_Best_LR.MouseClick, check_Best_LT.MouseClick, check_Best_LL.MouseClick, check_Best_AO.MouseClick, check_Best_BE.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Select Case CType(sender, Windows.Forms.CheckBox).Name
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
            Call grdBestSetzen()
        End If
    End Sub

    ''' <summary>
    ''' Header-row clicks (row index -1) are ignored. Any other click selects the row first, so the
    ''' popup action uses the keys set by SelectionChanged.
    ''' </summary>
    Private Sub grdBestellungen_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdBestellungen.CellMouseDown
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        grdBestellungen.SelectRow(e.RowIndex)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim nPopup As Quatero.Basis.Forms.PopUp
            nPopup = New Quatero.Basis.Forms.PopUp(Me.grdBestellungen)
            ' The popup's single item opens the order of the current selection.
            nPopup.AddItem("Bestellvorgang öffnen", "Werkzeug", AddressOf Me.OpenBestellvorgangAktVorgang)
            nPopup.Show()

            '' Standardmenue ergänzen
            Try
                ' Adds the shared standard items using the clicked cell's text. A row-header click
                ' (column -1) or an empty cell makes this throw, and then only the order item is
                ' shown.
                Belletra.Basis.clsUtils.addPopUpStandardItems(nPopup, grdBestellungen.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub OpenBestellvorgangAktVorgang_Details()
        Call StartOpenBestellvorgangAktVorgang("Details")
    End Sub

    Private Sub OpenBestellvorgangAktVorgang()
        Call StartOpenBestellvorgangAktVorgang("")
    End Sub

    ''' <summary>
    ''' An empty Art uses the grid's current order number when it is positive; otherwise, and for
    ''' any non-empty Art, the details number is used if positive. When both are 0, nothing opens.
    ''' </summary>
    Private Sub StartOpenBestellvorgangAktVorgang(Art As String)

        Dim BestNr As Long = 0

        If Quatero.Basis.Datentypen.UtilString.IsStringLeer(Art) AndAlso m_AktBestVorgangNr > 0 Then
            BestNr = m_AktBestVorgangNr
        ElseIf m_AktBestVorgangNr_Details > 0 Then
            BestNr = m_AktBestVorgangNr_Details
        End If

        If BestNr > 0 Then


            ' The global flag selects the interop starter, which is initialised with the firm name
            ' from the registry and opens the order by its number. CInt throws for numbers above
            ' Integer.MaxValue.
            If Belletra.Basis.Variables.GlobalVar.DotNetAktiv_Bestellbuch Then

                '' Accesssfreie Variante
                Using Access As New Belletra.Bestellbuch.Access.InteropStart
                    Access.Init(Quatero.Basis.Registry.RegistryStr.RegistryFirma)
                    Access.OpenBestellbuchViaVorgangNr(CInt(BestNr))

                End Using

            ElseIf ArtikelConnect.isAccessAktiv Then

                Try

                    If Quatero.Basis.App.AccessApplication IsNot Nothing Then
                        Quatero.Basis.App.AccessApplication.Run("ActivateAccess")
                        Quatero.Basis.App.AccessApplication.Run("COM_BestellbuchFilterVorgangNr", BestNr)
                    Else
                        '' WPF Variante,
                        Dim nAccessStarter As New Quatero.Basis.WPF.EvrovanWpfAccessAufruf()
                        nAccessStarter.RunFunctionWithArgs("COM_BestellbuchFilterVorgangNr", BestNr)
                        nAccessStarter = Nothing
                    End If

                Catch ex As Exception

                End Try

            End If


        End If

    End Sub

    ''' <summary>
    ''' Reads the current row's keys by column name. A conversion failure, for example a DBNull
    ''' cell, resets all three to 0 and "" so that later actions skip the row.
    ''' </summary>
    Private Sub grdBestellungen_SelectionChanged(sender As Object, e As EventArgs) Handles grdBestellungen.SelectionChanged
        If grdBestellungen.CurrentRow IsNot Nothing Then
            Try
                m_AktBestVorgangNr = CLng(grdBestellungen.CurrentRow.Cells("VorgangNr").Value)
                m_AktBestLfdNr = CInt(grdBestellungen.CurrentRow.Cells("LfdNr").Value)
                m_AktStatus = CStr(grdBestellungen.CurrentRow.Cells("Status").Value)
            Catch ex As Exception
                m_AktBestVorgangNr = 0
                m_AktBestLfdNr = 0
                m_AktStatus = ""
            End Try
        Else
            m_AktBestVorgangNr = 0
            m_AktStatus = ""
        End If

        ' The edit panel is re-evaluated on every selection change.
        checkCanEdit()
    End Sub

    ''' <summary>
    ''' Only status 'AO' lines with both keys positive can be edited. The panel shows only when the
    ''' detail table returns exactly one row for VorgangNr and LfdNr, and its fields are filled with
    ''' NZ-converted values.
    ''' </summary>
    Private Sub checkCanEdit()
        If m_AktStatus = "AO" Then
            Dim nDa As DataTable = Nothing

            If m_AktBestLfdNr > 0 And m_AktBestVorgangNr > 0 Then
                nDa = ArtikelConnect.SqlConnector.GetData("SELECT * FROM Artikel_LieferantBestellungen_Details WHERE VorgangNr=" & CStr(m_AktBestVorgangNr) & " AND LfdNr=" & CStr(m_AktBestLfdNr), False)
            End If

            If nDa IsNot Nothing AndAlso nDa.Rows.Count = 1 Then

                Me.grpEditData.Visible = True
                Me.check_Vorgemerkt.Checked = Quatero.Basis.Datentypen.UtilBool.NZ(nDa.Rows(0).Item("Vormerken"))
                Me.txt_Menge.Text = Quatero.Basis.Datentypen.UtilString.NZ(nDa.Rows(0).Item("Menge"))
                Me.txt_Bemerkung.Text = Quatero.Basis.Datentypen.UtilString.NZ(nDa.Rows(0).Item("Bemerkung"))
                Me.txt_MeldeNr.Text = Quatero.Basis.Datentypen.UtilString.NZ(nDa.Rows(0).Item("Rückmeldung"))
                Me.txt_Partie.Text = Quatero.Basis.Datentypen.UtilString.NZ(nDa.Rows(0).Item("Partie"))
            Else
                Me.grpEditData.Visible = False
            End If
        Else
            Me.grpEditData.Visible = False
        End If
    End Sub

    Private Sub cmdBestellungOeffnen_Click(sender As Object, e As EventArgs) Handles cmdBestellungOeffnen.Click
        OpenBestellvorgangAktVorgang()
    End Sub

    ''' <summary>
    ''' Both number checks run, so two messages can appear. The update runs only for a valid 'AO'
    ''' selection with numeric Menge and Partie.
    ''' </summary>
    Private Sub cmd_SaveBestelldaten_Click(sender As Object, e As EventArgs) Handles cmd_SaveBestelldaten.Click
        Dim saveOK As Boolean = True

        If Not IsNumeric(Me.txt_Menge.Text) Then
            MsgBox("Menge kann nicht abgspeichert werden, ungültiges Zahlenformat!")
            saveOK = False
        End If

        If Not IsNumeric(Me.txt_Partie.Text) Then
            MsgBox("Partie kann nicht abgspeichert werden, ungültiges Zahlenformat!")
            saveOK = False
        End If

        If m_AktBestLfdNr > 0 And m_AktBestVorgangNr > 0 And m_AktStatus = "AO" And saveOK Then
            Dim nCmd As SqlClient.SqlCommand = ArtikelConnect.SqlConnector.CreateSqlCommand
            nCmd.CommandText = "UPDATE Artikel_LieferantBestellungen_Details SET Vormerken=@Vormerken, Menge=@Menge, Bemerkung=@Bemerkung, Rückmeldung=@Rückmeldung, Partie=@Partie WHERE VorgangNr=@VorgangNr AND LfdNr=@LfdNr"

            nCmd.Parameters.Add("@VorgangNr", SqlDbType.Int).Value = m_AktBestVorgangNr
            nCmd.Parameters.Add("@LfdNr", SqlDbType.Int).Value = m_AktBestLfdNr
            nCmd.Parameters.Add("@Vormerken", SqlDbType.Bit).Value = Me.check_Vorgemerkt.Checked
            ' The text values are converted to the parameter types when the command runs. The
            ' NVarChar sizes 30 and 20 cap the length of the Bemerkung and Rückmeldung text sent.
            nCmd.Parameters.Add("@Menge", SqlDbType.Float).Value = Me.txt_Menge.Text
            nCmd.Parameters.Add("@Partie", SqlDbType.Int).Value = Me.txt_Partie.Text
            nCmd.Parameters.Add("Bemerkung", SqlDbType.NVarChar, 30).Value = Me.txt_Bemerkung.Text
            nCmd.Parameters.Add("Rückmeldung", SqlDbType.NVarChar, 20).Value = Me.txt_MeldeNr.Text

            Try
                nCmd.ExecuteNonQuery()
                Call Basis.clsPushNotification.showPushInfo("Daten wurden abgespeichert", 10)
                ' After a successful save, the grid reloads so the edited values and the totals
                ' show at once. A failure is logged as a warning and reported to the user.
                Call grdBestSetzen()

            Catch ex As Exception
                Basis.Logging.Anlegen("Artikel - Bestellung bearbeiten Fehler - " & ex.Message, Basis.Logging.LibrasModul.ArtikelStamm, Basis.Logging.Wichtigkeit.Warnung, Basis.Logging.LogEintragDebugLevel.Normal)
                MsgBox("Fehler beim speichern der Informationen.")
            End Try
        End If

    End Sub

    Private Sub cmdBestellungOeffnen_Details_Click(sender As Object, e As EventArgs)
        Call OpenBestellvorgangAktVorgang_Details()
    End Sub

    ''' <summary>
    ''' Each change is saved as the user default and reloads the grid, including the change made by
    ''' initBestStatus.
    ''' </summary>
    Private Sub chkMitBewegung_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkMitBewegung.CheckedChanged
        Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("Artikel_Option_NurMitBewegungenAnzeigen_Alles", Me.chkMitBewegung.Checked)

        Me.grdBestSetzen()
    End Sub

    ''' <summary>
    ''' Opens the current row's order; any exception is swallowed so that a failed open leaves the
    ''' form usable.
    ''' </summary>
    Private Sub grdBestellungen_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdBestellungen.CellMouseDoubleClick
        Try
            Me.OpenBestellvorgangAktVorgang()
        Catch ex As Exception

        End Try
    End Sub
End Class
