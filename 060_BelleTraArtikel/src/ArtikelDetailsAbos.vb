' Shows the subscriptions recorded for the current article in the upper grid, and the processing
' records of the selected subscription in the lower grid. ShowArtikel stores the article and calls
' grdKopfSetzen, which picks a header query, binds grdAbos, selects the first row and totals VK1.
' When a row is entered, its Vorgang number goes into m_VorgangNr and grdElementeSetzen reloads
' the positions for it. AboÖffnen opens the selected subscription through the .NET interop starter
' or through Access macros, depending on global flags.
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports BelleTra.Artikel.Allgemein

Public Class ArtikelDetailsAbos
    Inherits EvrovanForm
    Implements IArtikelDetailForm

    ''' <summary>
    ''' Article whose subscriptions are listed; grdKopfSetzen reads its ArtikelIdent and
    ''' isAboArtikel.
    ''' </summary>
    Private m_Artikel As BelleTra.Artikel.Artikel
    ''' <summary>
    ''' Owning main form, used for its bsArt check and for tree navigation; it may be Nothing only
    ''' where callers check it.
    ''' </summary>
    Private m_MainForm As BelleTra.Artikel.ArtikelMain
    Private m_SqlRe As Datenbank.SqlConnectResult
    ''' <summary>
    ''' Result of the header query; its DataTable backs bsAboKopf and grdAbos.
    ''' </summary>
    Private m_SqlReKopf As Datenbank.SqlConnectResult
    ''' <summary>
    ''' Result of the positions query; its DataTable backs bsAboPos and grdPositionen.
    ''' </summary>
    Private m_SqlRePos As Datenbank.SqlConnectResult
    ''' <summary>
    ''' Subscription number whose positions are shown; set in grdAbos_RowEnter before
    ''' grdElementeSetzen runs.
    ''' </summary>
    Private m_VorgangNr As Long

    Public Sub ShowArtikel()
        ' Passes Nothing as the article and reloads through grdKopfSetzen.
        ShowArtikel(Nothing)
    End Sub
    Public Sub ShowArtikel(ByVal nArtikel As BelleTra.Artikel.Artikel) Implements IArtikelDetailForm.ShowArtikel
        m_Artikel = nArtikel
        grdKopfSetzen()
    End Sub
    Public Sub SetDataChangesToMain() Implements IArtikelDetailForm.SetDataChangesToMain
    End Sub
    Public Sub New(ByVal nArtikel As BelleTra.Artikel.Artikel, ByVal nMainForm As BelleTra.Artikel.ArtikelMain)
        Me.InitializeComponent()
        ' Registers both navigation buttons in the base form's
        ' EvrovanFormTabWithEnterExcludeControls list.
        Me.EvrovanFormTabWithEnterExcludeControls.Add(Me.btnPrev)
        Me.EvrovanFormTabWithEnterExcludeControls.Add(Me.btnNext)
        m_Artikel = nArtikel
        m_MainForm = nMainForm
    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        ' Both references are checked, so the buttons do nothing when the form has no main form or
        ' tree.
        If m_MainForm IsNot Nothing Then
            If m_MainForm.ArtikelBaum IsNot Nothing Then
                m_MainForm.ArtikelBaum.SelectPrevNote()
            End If
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If m_MainForm IsNot Nothing Then
            If m_MainForm.ArtikelBaum IsNot Nothing Then
                m_MainForm.ArtikelBaum.SelectNextNote()
            End If
        End If
    End Sub

    Public Sub RefreshAfterCancel() Implements IArtikelDetailForm.RefreshAfterCancel
    End Sub

    Public Property SqlRe As Datenbank.SqlConnectResult Implements IArtikelDetailForm.SqlRe
    Public Property Artikel As BelleTra.Artikel.Artikel Implements IArtikelDetailForm.Artikel

    Private Sub grdElementeSetzen()

        Dim sSQL As String


        ' Loads every processing record of subscription m_VorgangNr, newest LfdNr first.
        sSQL = "SELECT AboNummer, LfdNr,LieferscheinDrucken, RechnungDrucken,FaelligAm,VerarbeitetAm,Verarbeitet,Preis,Rechnungsnummer,RechnungsDatum,BearbeitungsDatum,Ausgabe,Stueck,AbholscheinDrucken,AbholscheinGedruckt FROM BuchAbos_Vorgänge "

        sSQL = sSQL & "WHERE AboNummer=" & m_VorgangNr & " ORDER By LfdNr DESC"

        ' Data source and navigator are set to Nothing before rebinding, so they switch cleanly to
        ' the new table.
        m_SqlRePos = ArtikelConnect.SqlConnector.GetDataEdit(sSQL)
        bsAboPos.DataSource = Nothing
        bNavPositionen.BindingSource = Nothing
        bsAboPos.DataSource = m_SqlRePos.DataTable
        bNavPositionen.BindingSource = bsAboPos

        grdPositionen.AutoGenerateColumns = True
        grdPositionen.DataSource = Nothing
        grdPositionen.DataSource = bsAboPos

        grdPositionen.ReadOnly = True
    End Sub
    Private Function GetAboSource() As String
        Dim sSQL As String
        sSQL = "SELECT Buchabos.Nummer as Vorgang, " & _
                        " Art =  Case Buchabos.Art " & _
                                    "WHEN 2 THEN 'Fortsetzung' ELSE 'Abo' END, " & _
               "isnull(Buchabos.KundenNummer,0) as Kunde," & _
               "isnull(Buchabos.Suchname,'') as Suchename, " & _
               "isnull(Buchabos.Stueck,0) as Stueck, " & _
               "isnull(Buchabos.vk1,0) as Vk1, " & _
        "Buchabos.ErfassungsDatum, Buchabos.LSDrucken, Buchabos.RGDrucken,Buchabos.Abholer, Buchabos.Aktiv, Buchabos.ArtikelIdent " & _
        "FROM BuchAbos "
        ' Lists subscriptions booked directly on this article, in ascending subscription number.
        sSQL = sSQL & " WHERE ArtikelIdent=" & m_Artikel.ArtikelIdent & " ORDER BY Nummer "
        Return sSQL
    End Function
    Private Sub grdKopfSetzen()

        Dim sSQL As String
        ' Nothing is queried unless the main form's bsArt has a data source; calcGesamtUmsatz
        ' still runs either way.
        If m_MainForm.bsArt.DataSource IsNot Nothing Then


            ' Subscription articles list their own subscriptions. Otherwise, when the global flag
            ' is set, subscriptions on linked articles are found through Artikel_Verknüpfung. Any
            ' other case falls back to the article's own ident.
            If m_Artikel.isAboArtikel Then
                sSQL = GetAboSource()
            ElseIf Belletra.Basis.Variables.GlobalVar.Artikel_ReservierungenAusAbosBeimBestellenErzeugen Then

                'Bei Nicht-AboArtikeln die Abos zu diesem Titel suchen!
                sSQL = "SELECT Buchabos.Nummer as Vorgang, " & _
                                " Art =  Case Buchabos.Art " & _
                                            "WHEN 2 THEN 'Fortsetzung' ELSE 'Abo' END, " & _
                       "isnull(Buchabos.KundenNummer,0) as Kunde," & _
                       "isnull(Buchabos.Suchname,'') as Suchename, " & _
                       "isnull(Buchabos.Stueck,0) as Stueck, " & _
                       "isnull(Buchabos.vk1,0) as Vk1, " & _
                "Buchabos.ErfassungsDatum, Buchabos.LSDrucken, Buchabos.RGDrucken,Buchabos.Abholer, Buchabos.Aktiv, Buchabos.ArtikelIdent " & _
                "FROM BuchAbos "
                ' The join keeps subscriptions whose ArtikelIdent is a VerknüpftArtikelIdent
                ' linked from this article.
                sSQL = sSQL & " Inner Join Artikel_Verknüpfung v ON v.VerknüpftArtikelIdent= Buchabos.ArtikelIdent " & _
                              "WHERE v.ArtikelIdent=" & m_Artikel.ArtikelIdent

            Else
                sSQL = GetAboSource()

            End If

            m_SqlReKopf = ArtikelConnect.SqlConnector.GetDataEdit(sSQL)
            If m_SqlReKopf IsNot Nothing Then
                bsAboKopf.DataSource = Nothing
                bNavAbo.BindingSource = Nothing
                bsAboKopf.DataSource = m_SqlReKopf.DataTable
                bNavAbo.BindingSource = bsAboKopf

                grdAbos.AutoGenerateColumns = True
                grdAbos.DataSource = Nothing
                grdAbos.DataSource = bsAboKopf

                ' With rows, the first row is selected. Without rows, the positions grid is
                ' cleared so positions from the previous article do not stay visible.
                If m_SqlReKopf.DataTable IsNot Nothing AndAlso m_SqlReKopf.DataTable.Rows.Count > 0 Then
                    grdAbos.Rows(0).Selected = True
                Else
                    grdPositionen.DataSource = Nothing
                End If

                grdAbos.ReadOnly = True

            End If
        End If
        calcGesamtUmsatz()
    End Sub

    Private Sub cmd_OpenRechnung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_OpenRechnung.Click

        popUp_Oeffnen_Click()

    End Sub

    Private Sub grdAbos_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAbos.CellDoubleClick
        If e.RowIndex >= 0 Then
            AboÖffnen()
        End If
    End Sub

    Private Sub grdAbos_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAbos.RowEnter
        ' RowEnter can fire while the grid is empty during rebinding, so the cell is read only
        ' when rows exist.
        If grdAbos.RowCount > 0 Then
            m_VorgangNr = UtilInt.NZ(grdAbos.Rows(e.RowIndex).Cells("Vorgang").Value)
            grdElementeSetzen()
        End If
    End Sub

    Private Sub popUp_Oeffnen_Click()
        Try
            AboÖffnen()
        Catch ex As Exception
            EvrovanMsgBox.Show("Kein Vorgang ausgewählt, Abo-Modul kann nicht geöffnet werden", EvrovanMsgBoxStyle.ButtonOKOnly)
        End Try
    End Sub

    Private Sub grdAbos_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdAbos.CellMouseDown
        ' Right-click on a data row only (header rows have index -1). The row is selected first,
        ' so AboÖffnen reads it through SelectedRows(0).
        If e.Button = System.Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
            grdAbos.SelectRow(e.RowIndex)
            Dim aboPopup As Quatero.Basis.Forms.PopUp = New Quatero.Basis.Forms.PopUp(Me)

            aboPopup.AddItem("Öffnen", "Öffnen", AddressOf popUp_Oeffnen_Click, btnEnabledStatus.Enabled)
            aboPopup.AddItemSeperator()

            Try
                ' Passes the clicked cell's text to the standard items. Any exception, such as an
                ' empty cell, is swallowed so the menu still opens.
                Belletra.Basis.clsUtils.addPopUpStandardItems(aboPopup, grdAbos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString)


            Catch ex As Exception

            End Try

            aboPopup.Show()

        End If
    End Sub

    Private Sub AboÖffnen()
        Dim AboNummer As Integer
        Try
            ' With no selected row, indexing SelectedRows throws and AboNummer falls back to 0.
            AboNummer = UtilInt.NZ(grdAbos.SelectedRows(0).Cells("Vorgang").Value)
        Catch ex As Exception
            AboNummer = 0
        End Try

        ' The .NET path passes even 0 on. The Access path rejects 0 with a message. When neither
        ' path is active, nothing happens.
        If Variables.GlobalVar.DotNetAktiv_Abo Then
            ' The form stays disabled while OpenAboVorgang runs, so the user cannot change the
            ' selection meanwhile.
            Me.Enabled = False
            Dim act As New Belletra.Abo.Access.InteropStart

            ' The starter is initialised with the company registry string before any subscription
            ' is opened.
            act.init(Registry.RegistryStr.RegistryFirma)

            act.OpenAboVorgang(AboNummer)
            Me.Enabled = True
        Else
            If ArtikelConnect.isAccessAktiv Then
                Try
                    If AboNummer <> 0 Then         'Datensatz vorhanden...
                        ' Access is activated first; then BuchAboBearbeiten opens the subscription
                        ' by number.
                        Quatero.Basis.App.AccessApplication.Run("ActivateAccess")
                        Quatero.Basis.App.AccessApplication.Run("BuchAboBearbeiten", AboNummer)
                    Else
                        EvrovanMsgBox.Show("Kein Vorgang ausgewählt, Abos kann nicht geöffnet werden.", EvrovanMsgBoxStyle.ButtonOKOnly)
                    End If
                Catch ex As Exception
                    EvrovanMsgBox.Show("Fehler beim Öffnen der Abos.", EvrovanMsgBoxStyle.ButtonOKOnly)
                End Try
            End If
        End If

    End Sub

    Private Sub calcGesamtUmsatz()
        Try
            Dim gesamtUmsatz As Decimal
            gesamtUmsatz = 0
            ' Sums VK1 over all grid rows. A row whose value fails conversion is skipped, and an
            ' empty value counts as 0. Example: 12.50, empty and 7.50 give 20.00.
            For i = 0 To grdAbos.Rows.Count - 1
                Try
                    gesamtUmsatz += UtilDouble.NZ(grdAbos.Rows(i).Cells("VK1").Value, 0)
                Catch ex As Exception
                End Try
            Next
            lbl_Gesamt_Summe.Text = gesamtUmsatz
        Catch ex As Exception
        End Try
    End Sub


    Private Sub grdabo_MultiSelectChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAbos.MultiSelectChanged, _
                                                                                                       grdAbos.SelectionChanged
        ' Recomputes the VK1 total of the selected rows whenever the selection changes.
        lbl_Markierte_Summe.Text = BelleTra.Artikel.Artikel.GridSelektierteZeilenSummieren(grdAbos, "VK1", "", "")
    End Sub

End Class
