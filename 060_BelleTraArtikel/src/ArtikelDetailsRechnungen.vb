' Lists the document lines that reference the current article in a read-only grid with footer
' sums, and lets the user open, print or preview the document of the selected line. The main form
' calls ShowArtikel, which first hands pending edits back to the main form, then swaps the current
' article and calls grdBesetzen. grdBesetzen builds the SQL from the two filter checkboxes and
' rebinds the grid, and both checkboxes call it again when they change. Open, print and preview
' all read the "Vorgang" column, so that alias must stay in the query.
Imports Quatero.Basis.Datenbank
Imports lorreZo.FakturaPrintingService
Imports Quatero.Basis

Public Class ArtikelDetailsRechnungen
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikelDetailForm

    ''' <summary>
    ''' Article whose document lines are listed; ShowArtikel only replaces it when given a non-null
    ''' article, so a Nothing argument reloads the previous one.
    ''' </summary>
    Dim m_Artikel As Artikel
    Dim m_MainForm As ArtikelMain
    ''' <summary>
    ''' Result of the last query and the data behind bsRechnungen; if GetData returns Nothing, it is
    ''' set to Nothing but the grid keeps showing the old rows.
    ''' </summary>
    Dim m_SqlRe As DataTable

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormControlsEnabledSetzen = True
        ' The navigation buttons and both filter checkboxes are added to the base form's exclusion
        ' list, so its enable/disable handling leaves them out.
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnNext)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnPrev)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.chkMitRemissioen)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.chkNurRechnungen)
        Me.EvrovanFormMouseDownEnabled = True
        Me.BackColor = Color.Transparent
        ' btnNext is kept out of the base form's Enter-as-Tab handling.
        Me.EvrovanFormTabWithEnterExcludeControls.Add(Me.btnNext)
        m_Artikel = nArtikel
        m_MainForm = nMainForm

    End Sub

    Private Sub LoadFormular()

        ' Restores the saved remission option, using True when nothing is stored. Setting Checked
        ' in code does not save it, because saving happens only in the MouseClick handler.
        Me.chkMitRemissioen.Checked = Vorgaben.VorgabeBool.GetVorgabewert("Artikel_Option_RechnungMitRemissionAnzeigen", True)
    End Sub
    Private Sub drpKopfArtBesetzen()

    End Sub
    ''' <summary>
    ''' When the main form is in edit or create mode and the same article comes in again, its
    ''' pending edits are committed to the main form before the reload. The grid is rebuilt on every
    ''' call.
    ''' </summary>
    Public Sub ShowArtikel(ByVal nArtikel As Artikel) Implements IArtikelDetailForm.ShowArtikel
        If (Not m_Artikel Is Nothing) AndAlso (Not nArtikel Is Nothing) Then
            If (m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Bearbeiten OrElse m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Anlegen) Then
                If nArtikel.ArtikelIdent = m_Artikel.ArtikelIdent Then
                    SetDataChangesToMain()
                End If
            End If
        End If
        If (Not nArtikel Is Nothing) Then
            m_Artikel = nArtikel
        End If
        Me.grdBesetzen()
    End Sub

    ''' <summary>
    ''' Both selection events recompute the label from the "Gesamt" column of the selected rows.
    ''' </summary>
    Private Sub grdRechnungen_DetailsMultiSelectChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdRechnungen.MultiSelectChanged, grdRechnungen.SelectionChanged
        'selektierten Gridspalten summieren
        lbl_Selektierte_Summe.Text = Artikel.GridSelektierteZeilenSummieren(Me.grdRechnungen, "Gesamt", "", "")

    End Sub
    Private Sub grdBesetzen()

        ' Nothing is queried while the main form's binding source has no data source, so the grid
        ' keeps its previous contents.
        If Not m_MainForm.bsArt.DataSource Is Nothing Then

            Dim strSQL As String

            ' Two CASE expressions on kk.Art pick the document number column and a text label.
            ' Types 9 and 11 give an empty number, and unlisted types fall to ELSE. Gesamt is VK1
            ' times Stueck with NULLs as 0, for example 2.50 × 4 = 10.00; Rabatt is shown but not
            ' applied. Sachbearbeiter is looked up in Adressen group 4, or '' when no match
            ' exists.
            strSQL = "SELECT kk.Name1, kk.Name2, kk.KundenNummer, ke.KopfNummer as Vorgang, " & _
                         "RechnungNummer = " & _
                         " Case kk.Art " & _
                         "WHEN 0 THEN kk.AngebotsNummer " & _
                         " WHEN 1 THEN kk.RechnungNummer " & _
                         " WHEN 2 THEN kk.LieferscheinNummer  " & _
                         " WHEN 3 THEN kk.RechnungNummer" & _
                         " WHEN 4 THEN kk.AuftragsBestaetigungsNummer" & _
                         " WHEN 5 THEN kk.AboLieferscheinNummer " & _
                         " WHEN 6 THEN kk.AboRechnungsNummer " & _
                         " WHEN 7 THEN kk.AboRechnungsNummer " & _
                         " WHEN 8 THEN kk.RGGutschriftsNummer " & _
                         " WHEN 9 THEN ''" & _
                         " WHEN 10 THEN kk.RechnungNummer" & _
                         " WHEN 11 THEN ''" & _
                         " WHEN 12 THEN kk.RemissionsNummer " & _
                         " WHEN 13 THEN kk.LieferscheinRückgabeNummer" & _
                         " WHEN 15 THEN kk.RGGutschriftsNummer " & _
                         " ELSE kk.RechnungNummer " & _
                         " END, " & _
                         " Status = " & _
                         " Case kk.Art " & _
                         "WHEN 0 THEN 'Angebot' " & _
                         " WHEN 1 THEN 'Rechnung'" & _
                         " WHEN 2 THEN 'Lieferschein'" & _
                         " WHEN 3 THEN 'Rechnung'" & _
                         " WHEN 4 THEN 'Auftrag'" & _
                         "WHEN 5 THEN 'Abo-Lieferschein'" & _
                         " WHEN 6 THEN 'Abo-Rechnung'" & _
                         " WHEN 7 THEN '' " & _
                         " WHEN 8 THEN 'Gutschrift'" & _
                         " WHEN 9 THEN ''" & _
                         " WHEN 10 THEN 'Storno-Rechnung'" & _
                         "WHEN 11 THEN ''" & _
                         " WHEN 12 THEN 'Remission'" & _
                         " WHEN 13 THEN 'Rückgabe Lieferschein'" & _
                         " WHEN 15 THEN 'Storno-Gutschrift'" & _
                         " ELSE 'ohne Status' " & _
                         " END, " & _
                         " ke.VK1, ke.Rabatt, ke.Stueck, isnull(vk1,0) * isnull(Stueck,0) as Gesamt, " & _
                         "  kk.ErfassungsDatum,ISNULL((SELECT Suchname FROM Adressen where Gruppe = 4 and Nummer = kk.Sachbearbeiter ),'') as Sachbearbeiter FROM Kleinteilkopf as kk " &
                         "INNER JOIN KleinteilElemente as ke ON kk.Nummer = ke.KopfNummer "

            ' The article condition always follows, so each optional filter fragment ends in AND.
            strSQL = strSQL & " WHERE "

            ' Nur checked and Mit unchecked keeps Art 1, 3, 8 and 10, and a NULL Art counts as 0,
            ' so it is dropped. Nur unchecked and Mit unchecked drops only Art 12. When Mit is
            ' checked, no Art filter is added.
            If Me.chkNurRechnungen.Checked Then
                If chkMitRemissioen.Checked = False Then
                    strSQL = strSQL & " (isnull(kk.Art,0) =1 OR isnull(kk.Art,0) =3  OR isnull(kk.Art,0) =8  OR isnull(kk.Art,0) =10) AND "
                End If
            Else
                If chkMitRemissioen.Checked = False Then
                    strSQL = strSQL & " isnull(kk.Art,0) <> 12 AND "
                End If
            End If

            ' Limits the result to element rows of the current article.
            strSQL = strSQL & " ke.ArtikelNummer=" & m_Artikel.ArtikelIdent


            strSQL = strSQL & " ORDER BY ke.KopfNummer ASC"


            m_SqlRe = Allgemein.ArtikelConnect.SqlConnector.GetData(strSQL, False)
            If Not m_SqlRe Is Nothing Then

                grdRechnungen.AutoGenerateColumns = True

                grdRechnungen.DataSource = Nothing
                bsRechnungen.DataSource = Nothing

                bsRechnungen.DataSource = m_SqlRe

                bNavRechnungen.BindingSource = bsRechnungen
                grdRechnungen.DataSource = bsRechnungen

                grdRechnungen.ReadOnly = True

                ' With zero rows, the currency formats and footer sums are not set up.
                If bsRechnungen.Count > 0 Then

                    If grdRechnungen.Columns.Count > 0 Then

                        ' Columns are looked up by name and throw if missing, so these names must
                        ' match the aliases in the query.
                        grdRechnungen.Columns.Item("VK1").DefaultCellStyle.Format = "#####0.00 €"
                        grdRechnungen.Columns.Item("Gesamt").DefaultCellStyle.Format = "#####0.00 €"

                        ' The footer row sums Stueck and Gesamt over all bound rows, unlike the
                        ' label, which sums only the selection.
                        SummenRechnung.DataGridViewFooterCells.Item("Stueck").SummeBilden = True
                        SummenRechnung.DataGridViewFooterCells.Item("Stueck").Style.Format = "#,##0.00"
                        SummenRechnung.DataGridViewFooterCells.Item("Gesamt").SummeBilden = True
                        SummenRechnung.DataGridViewFooterCells.Item("Gesamt").Style.Format = "#,##0.00"

                        SummenRechnung.Refresh()


                    End If


                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Commits any open edit on the main form's binding source and passes this form's article back
    ''' as the main form's current article.
    ''' </summary>
    Public Sub SetDataChangesToMain() Implements IArtikelDetailForm.SetDataChangesToMain
        m_MainForm.bsArt.EndEdit()
        m_MainForm.ArtikelCurrentArtikel = m_Artikel
    End Sub
    ''' <summary>
    ''' Moves the selection in the main form's article tree one node back. Nothing happens without a
    ''' main form or a tree.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        If Not m_MainForm Is Nothing Then
            If Not m_MainForm.ArtikelBaum Is Nothing Then
                m_MainForm.ArtikelBaum.SelectPrevNote()
            End If
        End If
    End Sub
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If Not m_MainForm Is Nothing Then
            If Not m_MainForm.ArtikelBaum Is Nothing Then
                m_MainForm.ArtikelBaum.SelectNextNote()
            End If
        End If
    End Sub
    Property Artikel() As BelleTra.Artikel.Artikel Implements BelleTra.Artikel.IArtikelDetailForm.Artikel

    Sub RefreshAfterCancel() Implements BelleTra.Artikel.IArtikelDetailForm.RefreshAfterCancel

    End Sub


    Private _SqlRe As Quatero.Basis.Datenbank.SqlConnectResult
    ''' <summary>
    ''' Stored for the interface only; the grid loading uses m_SqlRe and not this value.
    ''' </summary>
    Property SqlRe() As Quatero.Basis.Datenbank.SqlConnectResult Implements BelleTra.Artikel.IArtikelDetailForm.SqlRe
        Get
            Return _SqlRe
        End Get
        Set(ByVal value As Quatero.Basis.Datenbank.SqlConnectResult)
            _SqlRe = value
        End Set
    End Property

    Private Sub ArtikelDetailsRechnungen_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadFormular()
    End Sub

    Private Sub cmd_Drucken_Click(sender As Object, e As EventArgs) Handles cmd_Drucken.Click
        popUp_Drucken_Click()
    End Sub

    Private Sub cmd_Vorschau_Click(sender As Object, e As EventArgs) Handles cmd_Vorschau.Click
        popUp_Vorschau_Click()
    End Sub

    ''' <summary>
    ''' SelectedRows(0) throws when no row is selected. The catch shows the "no document selected"
    ''' message for any exception, including errors raised while printing.
    ''' </summary>
    Private Sub popUp_Drucken_Click()

        Try

            RechnungDrucken(Quatero.Basis.Datentypen.UtilString.NZ(grdRechnungen.SelectedRows(0).Cells(grdRechnungen.Columns("Vorgang").Index).Value))

        Catch ex As Exception
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Kein Vorgang ausgewählt, Rechnung kann nicht geöffnet werden")
        End Try

    End Sub

    Private Sub popUp_Vorschau_Click()

        Try

            RechnungDrucken(Quatero.Basis.Datentypen.UtilString.NZ(grdRechnungen.SelectedRows(0).Cells(grdRechnungen.Columns("Vorgang").Index).Value), True)

        Catch ex As Exception
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Kein Vorgang ausgewählt, Rechnung kann nicht geöffnet werden")
        End Try

    End Sub

    Private Sub cmd_OpenRechnung_Click(sender As Object, e As EventArgs) Handles cmd_OpenRechnung.Click
        popUp_Oeffnen_Click()
    End Sub

    Private Sub popUp_Oeffnen_Click()

        Try
            RechnungÖffnen(Quatero.Basis.Datentypen.UtilString.NZ(grdRechnungen.SelectedRows(0).Cells(grdRechnungen.Columns("Vorgang").Index).Value))

        Catch ex As Exception
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Kein Vorgang ausgewählt, Rechnung kann nicht geöffnet werden")
        End Try

    End Sub

    ''' <summary>
    ''' With the flag set, the document opens through InteropStart and the form is disabled during
    ''' the call; this path does not check for an empty number. Otherwise an empty number shows a
    ''' message, and a non-empty one runs KleinteileBearbeiten either through AccessApplication.Run,
    ''' after ActivateAccess, or through the WPF call wrapper.
    ''' </summary>
    Private Sub RechnungÖffnen(ByVal VorgangNr As String)
        If Basis.Variables.GlobalVar.DotNetAKtiv_Rechnung Then
            Me.Enabled = False

            Dim myInteropStart As New Belletra.Faktura.Access.InteropStart
            myInteropStart.init(Quatero.Basis.Registry.RegistryStr.RegistryFirma)

            myInteropStart.OpenFakturaProgramFromForms(VorgangNr)

            Me.Enabled = True
        Else
            If VorgangNr <> "" Then

                If Allgemein.ArtikelConnect.isAccessAktiv() Then

                    Try
                        Quatero.Basis.App.AccessApplication.Run("ActivateAccess")
                        Quatero.Basis.App.AccessApplication.Run("KleinteileBearbeiten", VorgangNr)
                    Catch ex As Exception
                        Quatero.Basis.Forms.EvrovanMsgBox.Show("Fehler beim Öffnen der Rechnung.")
                    End Try
                Else
                    Dim wpfAufruf As New Quatero.Basis.WPF.EvrovanWpfAccessAufruf
                    wpfAufruf.RunFunctionWithArgs("KleinteileBearbeiten", VorgangNr)
                End If
            Else
                Quatero.Basis.Forms.EvrovanMsgBox.Show("Kein Vorgang ausgewählt, Rechnung kann nicht geöffnet werden.")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Preview passes this form's handle to the printing service; a normal print passes the number
    ''' with 0 as the second argument.
    ''' </summary>
    Private Sub RechnungDrucken(ByVal VOrgangNr As String, Optional ByVal Vorschau As Boolean = False)
        Dim Druck As New lorreZo.FakturaPrintingService
        If Vorschau Then
            Druck.VorschauVorgang(True, VOrgangNr, Me.Handle)
        Else
            Druck.DruckeVorgang(VOrgangNr, 0)
        End If

    End Sub

    Private Sub grdRechnungen_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdRechnungen.CellContentClick

    End Sub

    ''' <summary>
    ''' Uses MouseClick instead of CheckedChanged, so only user clicks save the default and reload.
    ''' A change made in code, such as the one in chkNurRechnungen_CheckedChanged, does neither.
    ''' </summary>
    Private Sub chkMitRemissioen_MouseClick(sender As Object, e As MouseEventArgs) Handles chkMitRemissioen.MouseClick
        Vorgaben.VorgabeBool.SaveVorgabewert("Artikel_Option_RechnungMitRemissionAnzeigen", Me.chkMitRemissioen.Checked)
        grdBesetzen()
    End Sub

    ''' <summary>
    ''' Checking "only invoices" clears the remission option, so the query keeps only Art 1, 3, 8
    ''' and 10. Unchecking it leaves remission off, which drops only Art 12.
    ''' </summary>
    Private Sub chkNurRechnungen_CheckedChanged(sender As Object, e As EventArgs) Handles chkNurRechnungen.CheckedChanged
        If Me.chkNurRechnungen.Checked Then
            chkMitRemissioen.Checked = False
        End If
        grdBesetzen()
    End Sub

    ''' <summary>
    ''' Opens the document of the double-clicked row, not of the selection. Header clicks have
    ''' RowIndex -1 and are ignored.
    ''' </summary>
    Private Sub grdRechnungen_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdRechnungen.CellContentDoubleClick
        If e.RowIndex >= 0 Then
            RechnungÖffnen(Quatero.Basis.Datentypen.UtilString.NZ(grdRechnungen.Rows(e.RowIndex).Cells(grdRechnungen.Columns("Vorgang").Index).Value))
        End If
    End Sub

    Private Sub grdRechnungen_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdRechnungen.CellMouseDown
        ' A right click on a data row selects it and shows a popup whose standard items are built
        ' from the clicked cell's text.
        If e.Button = System.Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
            Me.grdRechnungen.SelectRow(e.RowIndex)

            Dim neMenu As Quatero.Basis.Forms.PopUp = New Quatero.Basis.Forms.PopUp(grdRechnungen)

            Try
                ' A row-header click (ColumnIndex -1) or an empty cell value throws here. The
                ' exception is swallowed, and the menu is still shown without those items.
                Belletra.Basis.clsUtils.addPopUpStandardItems(neMenu, grdRechnungen.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString)
            Catch ex As Exception

            End Try
            neMenu.Show()

        End If
    End Sub
End Class
