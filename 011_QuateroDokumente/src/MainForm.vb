' Builds the document window entirely in code. It creates one AnzeigeElemente per tab and keys
' them by tab page in m_Anzeigen. AktuelleAnzeige picks the display that belongs to the selected
' tab. Every action (open, open folder, add, delete, search) works on that display's selected row
' or filter state, then refreshes only that display with grdSetzen. Other tabs refresh when they
' are selected. The address filter is the number in tbxFilter_Kunde plus m_AdrGruppe, and both are
' used when a new document is filed.
Imports System.IO
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Controls
Imports Quatero.Dokumente.Daten.Sätze
Imports Quatero.Dokumente.Daten.Sätze.Dokumente

''' <summary>
''' The document management window: the search and filter fields on top, one tab per program part
''' (and "Alle"), each showing an AnzeigeElemente list. Opened from the address tree with the
''' selected address as customer filter.
''' </summary>
Public Class MainForm
    Inherits Quatero.Basis.Forms.EvrovanForm

    Friend WithEvents tbxSuchbegriff As New TextBox
    Friend WithEvents chkUnscharfeSuche As New CheckBox With {.Text = "unscharf", .Checked = True}
    Friend WithEvents tbxFilter_Kunde As New TextBox
    Friend WithEvents tbxFilter_Bezeichnung As New TextBox
    Friend WithEvents tbxFilter_Projektnummer As New TextBox
    Friend WithEvents tbxFilter_RegieNummer As New TextBox
    Friend WithEvents tbxFilter_VorgangsNummer As New TextBox
    Friend WithEvents cbxFilter_Schlagwort As New EvrovanComboBox
    ''' <summary>
    ''' The rating filter runs from 0 to 5.
    ''' </summary>
    Friend WithEvents trkFilter_Bewertung As New TrackBar With {.Minimum = 0, .Maximum = 5}
    Friend WithEvents btnSuchen As New Button With {.Text = "Suchen"}
    Friend WithEvents tabAuswahl As New TabControl With {.Dock = DockStyle.Fill}
    Friend WithEvents tabAlle As New TabPage("Alle") With {.Name = "tabAlle"}

    ''' <summary>
    ''' Maps each tab page to the display it contains; it is filled in the constructor.
    ''' </summary>
    Private ReadOnly m_Anzeigen As New Dictionary(Of TabPage, AnzeigeElemente)
    ''' <summary>
    ''' The address group used when a new document is filed with the customer filter. It starts as
    ''' the customer group and is replaced by AnzeigeMitExternenFilterRefresh.
    ''' </summary>
    Private m_AdrGruppe As Integer = Quatero.Adressen.Allgemein.AdrGruppe.Kunde

    Public Sub New()
        Text = "Dokumente"
        Size = New Size(1000, 650)
        Dim Filter As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        ' Strings become auto-sized labels and controls are added as they are, so labels and
        ' fields alternate in this order within the flow panel.
        For Each f In New Object() {"Suchbegriff", tbxSuchbegriff, chkUnscharfeSuche, "Kunde", tbxFilter_Kunde, "Bezeichnung", tbxFilter_Bezeichnung,
                                    "Projekt", tbxFilter_Projektnummer, "Regie", tbxFilter_RegieNummer, "Vorgang", tbxFilter_VorgangsNummer,
                                    "Schlagwort", cbxFilter_Schlagwort, "Bewertung", trkFilter_Bewertung, btnSuchen}
            Filter.Controls.Add(If(TypeOf f Is String, New Label With {.Text = CStr(f), .AutoSize = True}, CType(f, Control)))
        Next
        ' The Fill control is added before the Top panel. Docking is laid out from the last added
        ' control, so the filter bar claims the top strip and the tabs fill the rest.
        Controls.Add(tabAuswahl)
        Controls.Add(Filter)

        tabAuswahl.TabPages.Add(tabAlle)
        ' Alle is the first tab. Every other program part gets a tab named "tab" plus the part's
        ' name, with the enum value in Tag.
        For Each Teil As Programmteile In [Enum].GetValues(GetType(Programmteile))
            If Teil <> Programmteile.Alle Then tabAuswahl.TabPages.Add(New TabPage(Teil.ToString) With {.Name = "tab" & Teil.ToString, .Tag = Teil})
        Next
        ' AnzeigeElemente reads the selected tab's name when it is made, so each is made with its tab selected.
        For Each Seite As TabPage In tabAuswahl.TabPages
            ' Selecting a tab raises SelectedIndexChanged, but m_Anzeigen has no entry for that
            ' tab yet, so the handler skips the refresh.
            tabAuswahl.SelectedTab = Seite
            ' TopLevel False lets the form sit inside the tab page like a control.
            Dim Anzeige As New AnzeigeElemente(Me) With {.TopLevel = False, .FormBorderStyle = FormBorderStyle.None, .Dock = DockStyle.Fill}
            Anzeige.ArtAnzeigen = If(Seite Is tabAlle, Programmteile.Alle, CType(Seite.Tag, Programmteile))
            Seite.Controls.Add(Anzeige)
            Anzeige.Show()
            m_Anzeigen.Add(Seite, Anzeige)
        Next
        ' Switching back from the last tab to Alle raises SelectedIndexChanged. Every display now
        ' exists, so the Alle list is loaded at once.
        tabAuswahl.SelectedTab = tabAlle
    End Sub

    Public Sub New(ByVal AdrNummer As Integer, ByVal AdrGruppe As Integer)
        Me.New()
        ' The filter is set after the full setup, so the current display already exists.
        AnzeigeMitExternenFilterRefresh(AdrNummer, AdrGruppe)
    End Sub

    ''' <summary>Shows the documents of the given address.</summary>
    Public Sub AnzeigeMitExternenFilterRefresh(ByVal AdrNummer As Integer, ByVal AdrGruppe As Integer)
        m_AdrGruppe = AdrGruppe
        ' The number is written into the filter box as text, and only the current tab's list is
        ' refreshed with it.
        tbxFilter_Kunde.Text = CStr(AdrNummer)
        AktuelleAnzeige.grdSetzen()
    End Sub

    Private ReadOnly Property AktuelleAnzeige As AnzeigeElemente
        Get
            ' Throws if the selected tab has no display, which can only happen while the
            ' constructor is still building.
            Return m_Anzeigen(tabAuswahl.SelectedTab)
        End Get
    End Property

    ''' <summary>The record behind the selected row of the current list, or Nothing.</summary>
    Private Function GewählteZeile() As DataRowView
        Dim grid = AktuelleAnzeige.gridDokumente
        If grid.SelectedRows.Count = 0 Then Return Nothing
        ' Only the first selected row is used. A row not bound to a DataRowView gives Nothing.
        Return TryCast(grid.SelectedRows(0).DataBoundItem, DataRowView)
    End Function

    Public Sub DokumentAnzeigen()
        Dim Zeile = GewählteZeile()
        ' The stored path is converted to a local path and opened with the program associated with
        ' its file type.
        If Zeile IsNot Nothing Then Process.Start(Daten.Tools.GetPfad_FromDollarDaten(UtilString.NZ(Zeile("PfadMitDatei"))))
    End Sub

    Public Sub DokumentOrdnerAnzeigen()
        Dim Zeile = GewählteZeile()
        If Zeile IsNot Nothing Then Process.Start(Path.GetDirectoryName(Daten.Tools.GetPfad_FromDollarDaten(UtilString.NZ(Zeile("PfadMitDatei")))))
    End Sub

    ''' <summary>Files a chosen file under the current tab's program part and the customer filter's address.</summary>
    Public Sub DokumentHinzu()
        Using Dialog As New OpenFileDialog
            If Dialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Dim Buchung As New Buchen
            ' The program part comes from the current tab, so filing on the Alle tab uses Alle
            ' (-1). The description defaults to the file name, and the order, project and work
            ' numbers are copied from the filter boxes.
            Buchung.colDokumente.Add(New Dokumente_Verarbeiten With {.PfadMitDatei = Dialog.FileName, .Beschreibung = Path.GetFileName(Dialog.FileName),
                                                                    .Programmteil = AktuelleAnzeige.ArtAnzeigen, .VorgangsNr = tbxFilter_VorgangsNummer.Text,
                                                                    .ProjektNr = tbxFilter_Projektnummer.Text, .RegieNr = tbxFilter_RegieNummer.Text})
            ' Only a number greater than 0 in the customer filter links the document to an
            ' address.
            If UtilInt.NZ(tbxFilter_Kunde.Text) > 0 Then
                Buchung.colAdressen.Add(New Dokumente_Adressen With {.AdressGrp = m_AdrGruppe, .AdressNr = UtilInt.NZ(tbxFilter_Kunde.Text)})
            End If
            ' An empty target folder files the chosen file where it is, without copying it.
            Buchung.EinzelneDokumenteBuchen("")
        End Using
        AktuelleAnzeige.grdSetzen()
    End Sub

    ''' <summary>Removes the entry (not the file) after asking.</summary>
    Public Sub DokumentLöschen()
        Dim Zeile = GewählteZeile()
        If Zeile Is Nothing OrElse MsgBox("Eintrag löschen?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim cmd As SqlClient.SqlCommand = SqlConnect.CreateSqlCommand
        ' Keyword links and address links are removed before the document row, in one batch. The
        ' file on disk is left untouched.
        cmd.CommandText = "DELETE FROM Dokumente_Schlagworte_Link WHERE DokumentID = @ID; DELETE FROM Dokumente_Adressen WHERE DokumentID = @ID; DELETE FROM Dokumente WHERE ID = @ID"
        cmd.Parameters.AddWithValue("@ID", UtilInt.NZ(Zeile("ID")))
        cmd.ExecuteNonQuery()
        AktuelleAnzeige.grdSetzen()
    End Sub

    Private Sub btnSuchen_Click(sender As Object, e As EventArgs) Handles btnSuchen.Click
        AktuelleAnzeige.grdSetzen()
    End Sub

    Private Sub tabAuswahl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabAuswahl.SelectedIndexChanged
        ' Guards the tab switches made during construction, before each tab has its display.
        If m_Anzeigen.ContainsKey(tabAuswahl.SelectedTab) Then AktuelleAnzeige.grdSetzen()
    End Sub

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Fills the keyword filter once, when the window loads.
        Call New ControlsBesetzen().cbxSchlagworteSetzen(cbxFilter_Schlagwort)
    End Sub

End Class
