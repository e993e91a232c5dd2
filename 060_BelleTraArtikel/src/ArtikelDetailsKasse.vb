' Shows the cash-register receipt lines that contain the current article, as one detail page of
' the article main form. ShowArtikel may first write pending edits back to the main form, then
' swaps in the new article and reloads the grid through grdBesetzen. Entering a grid row stores
' that row's BelegNr and KassenNr in fields. The print button later reads those fields to preview
' or reprint the receipt. Selection changes refresh a label with the summed Gesamt, and the
' prev/next buttons move the selection in the main form's article tree.
Imports Quatero.Basis.Forms

Public Class ArtikelDetailsKasse
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikelDetailForm

    ''' <summary>
    ''' Article whose receipts are listed; set by the constructor and replaced by ShowArtikel only
    ''' with a non-null article.
    ''' </summary>
    Private m_Artikel As Artikel
    Private m_MainForm As ArtikelMain
    Private m_SqlRe As DataTable
    ''' <summary>
    ''' Filled by grdKassenbelege_RowEnter; both stay 0 until a row is entered, and printing does
    ''' nothing while m_BelegNr is 0.
    ''' </summary>
    Private m_BelegNr, m_KassenNr As Integer
    ''' <summary>
    ''' Public Konstruktor der Klasse
    ''' </summary>
    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        InitializeComponent()
        EvrovanFormAutoBackColorEnabled = False
        EvrovanFormControlsEnabledSetzen = True
        ' The navigation buttons go on the base form's list of controls exempt from automatic
        ' enabled-state setting.
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnNext)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnPrev)
        EvrovanFormMouseDownEnabled = True
        BackColor = Color.Transparent
        EvrovanFormTabWithEnterExcludeControls.Add(btnNext)
        m_Artikel = nArtikel
        m_MainForm = nMainForm
    End Sub

    Public Sub ShowArtikel(ByVal nArtikel As Artikel) Implements IArtikelDetailForm.ShowArtikel
        ' Edits are handed back only while the main view is in Bearbeiten or Anlegen and the
        ' incoming article has the same ArtikelIdent, so switching articles never writes this
        ' page's article over another.
        If m_Artikel IsNot Nothing AndAlso nArtikel IsNot Nothing AndAlso (m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Bearbeiten OrElse m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Anlegen) AndAlso nArtikel.ArtikelIdent = m_Artikel.ArtikelIdent Then
            SetDataChangesToMain()
        End If
        ' A null argument keeps the previous article, and the grid is still reloaded for it.
        If nArtikel IsNot Nothing Then Me.m_Artikel = nArtikel
        grdBesetzen()

    End Sub
    Private Sub grdBesetzen()
        ' Nothing is queried while the main form's binding source has no data source.
        If m_MainForm.bsArt.DataSource IsNot Nothing Then
            Dim sNeu As String = "SELECT kb.BelegNr, kb.KassenNr, kb.AdrGruppe, kb.AdrNummer, kb.Kundensuchname as Suchname, kv.Datum, kv.Menge, kv.VK, kv.Gesamt,kb.Initialien as Kassierer, (kv.MwstSatz) as Mwst FROM Kassenvorgänge kv INNER JOIN KassenBelege as kb ON kv.KassenNr = kb.KassenNr AND kv.BelegNr = kb.BelegNr "
            ' A receipt line is joined to its receipt on the pair KassenNr and BelegNr. Rows are
            ' restricted to this article and sorted by BelegNr ascending.
            sNeu = sNeu + ("WHERE kv.ArtikelIdent=" & m_Artikel.ArtikelIdent)
            sNeu += " ORDER BY kv.BelegNr ASC"
            m_SqlRe = Allgemein.ArtikelConnect.SqlConnector.GetData(sNeu, False)

            If m_SqlRe IsNot Nothing Then
                grdKassenbelege.AutoGenerateColumns = True
                grdKassenbelege.DataSource = Nothing
                bsKasse.DataSource = Nothing
                bsKasse.DataSource = m_SqlRe
                bNavKasse.BindingSource = bsKasse
                grdKassenbelege.DataSource = bsKasse
                grdKassenbelege.ReadOnly = True
                ' Column names here are the SQL aliases. The "P" format multiplies by 100, so a
                ' stored 0.19 displays as about 19 %.
                If bsKasse.Count > 0 AndAlso grdKassenbelege.Columns.Count > 0 Then
                    grdKassenbelege.Columns("VK").DefaultCellStyle.Format = "#####0.00 €"
                    grdKassenbelege.Columns("Gesamt").DefaultCellStyle.Format = "#####0.00 €"
                    grdKassenbelege.Columns("Mwst").DefaultCellStyle.Format = "P"
                    ' Footer totals are built for Menge and Gesamt only.
                    SummenKasse.DataGridViewFooterCells.Item("Menge").SummeBilden = True
                    SummenKasse.DataGridViewFooterCells.Item("Menge").Style.Format = "#,##0.00"
                    SummenKasse.DataGridViewFooterCells.Item("Gesamt").SummeBilden = True
                    SummenKasse.DataGridViewFooterCells.Item("Gesamt").Style.Format = "#,##0.00"
                    SummenKasse.Refresh()
                End If

            End If
        End If
    End Sub

    ' aktualisiert die Multiselectsumme
    Private Sub grdKAsse_DetailsMultiSelectChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdKassenbelege.MultiSelectChanged, grdKassenbelege.SelectionChanged
        ' Runs on both multi-select and ordinary selection changes, and sums the Gesamt column of
        ' the selected rows into the label.
        lbl_Selektierte_Summe.Text = Artikel.GridSelektierteZeilenSummieren(grdKassenbelege, "Gesamt", "", "")
    End Sub

    Public Sub SetDataChangesToMain() Implements IArtikelDetailForm.SetDataChangesToMain
        ' EndEdit commits any pending edit in the main binding source before the article is handed
        ' to the main form.
        m_MainForm.bsArt.EndEdit()
        m_MainForm.ArtikelCurrentArtikel = m_Artikel
    End Sub

    Private Sub btnPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
            m_MainForm.ArtikelBaum.SelectPrevNote()
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
            m_MainForm.ArtikelBaum.SelectNextNote()
        End If
    End Sub

#Region "IArtikelDetailForm Members"

    Public Property Artikel As Artikel Implements IArtikelDetailForm.Artikel
    Public Sub RefreshAfterCancel() Implements IArtikelDetailForm.RefreshAfterCancel
    End Sub
    Public Property SqlRe As Quatero.Basis.Datenbank.SqlConnectResult Implements IArtikelDetailForm.SqlRe
#End Region

    Private Sub cmd_Drucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Drucken.Click
        Dim nVorschau As Boolean = False
        If m_BelegNr > 0 Then
            ' BelegArt is looked up by BelegNr alone; a missing value becomes 0. Only BelegArt 3
            ' sets the invoice flag passed to printing.
            Dim BelegArt As Integer = CInt(Quatero.Basis.Datentypen.UtilString.NZ(Quatero.Basis.Datenbank.SQLConnect.DLookUp("BelegArt", "KassenBelege", "BelegNr=" & m_BelegNr), 0))
            Dim nRechnung As Boolean = (BelegArt = 3)
            Dim nRID As Integer = m_KassenNr
            ' Yes gives a preview and No prints directly; any other answer returns without
            ' printing.
            Select Case EvrovanMsgBox.Show("Soll der Kassenbeleg als Vorschau angezeigt werden?", EvrovanMsgBoxStyle.PictureInformation + EvrovanMsgBoxStyle.ButtonYesNoCustum,
                                    "Vorschau anzeigen", "Kassenbeleg drucken", "Beleg nachdrucken")
                Case EvrovanMsgBoxResult.EvrovanYes
                    nVorschau = True
                Case EvrovanMsgBoxResult.EvrovanNo
                    nVorschau = False
                Case Else
                    Return
            End Select
            Dim DruckEngine As lorreZo.FormAusdrucke = lorreZo.FormAusdrucke.getDruckengineObject
            DruckEngine.AusgabeKassenbeleg(nRID, m_BelegNr, nVorschau, nRechnung)
        End If
    End Sub

    Private Sub grdKassenbelege_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdKassenbelege.RowEnter
        If grdKassenbelege.RowCount > 0 Then
            Try
                ' If reading either cell throws, the exception is caught and the fields keep their
                ' previous values.
                m_BelegNr = Quatero.Basis.Datentypen.UtilInt.NZ(grdKassenbelege.Rows(e.RowIndex).Cells("BelegNr").Value)
                m_KassenNr = Quatero.Basis.Datentypen.UtilInt.NZ(grdKassenbelege.Rows(e.RowIndex).Cells("KassenNr").Value)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub ArtikelDetailsKasse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub grdKassenbelege_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdKassenbelege.CellMouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
            ' The clicked row is selected first so the popup refers to it. The popup is shown even
            ' when adding its standard items fails.
            grdKassenbelege.SelectRow(e.RowIndex)
            Dim nPopUp As Quatero.Basis.Forms.PopUp = New Quatero.Basis.Forms.PopUp(grdKassenbelege)
            Try
                Belletra.Basis.clsUtils.addPopUpStandardItems(nPopUp, grdKassenbelege.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString)
            Catch ex As Exception
            End Try
            nPopUp.Show()
        End If
    End Sub

End Class
