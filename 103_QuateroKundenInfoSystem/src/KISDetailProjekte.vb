' Lists the project orders for one address in a grid and shows the billing and site addresses of
' the selected row. ShowProjekte loads a DataTable through KISConnect into bsProjekte, which feeds
' the grid, the navigator and the remark text boxes. When the current row changes,
' bsProjekte_CurrentChanged refreshes the address boxes and the group caption. Right-clicking the
' form or a grid row builds a popup that KISBaum extends. The button and the popup item both open
' the selected project through ProjektAnzeigen. KISBaum must be set before ShowProjekte runs,
' because ShowProjekte reads it.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Controls

Public Class KISDetailProjekte
    Inherits EvrovanForm
    Implements IKISDetailForm

#Region "Properties & Variables"

    Public Property Adresse As Adressen.Allgemein.Adresse
    Public Property MainForm As Allgemein.IBaumKISMainForm
    Public Property KISBaum As KISBaumProvider

#End Region

#Region "Methoden"

    Sub New()
        ' Passes Nothing for both arguments, so MainForm and KISBaum start empty and the help
        ' context is not set.
        Me.New(Nothing, Nothing)
    End Sub

    Sub New(ByVal MainForm As Allgemein.IBaumKISMainForm, ByVal KISBaum As KISBaumProvider)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MainForm = MainForm
        ' The help context is only assigned when a main form was passed in.
        If Me.MainForm IsNot Nothing Then
            Me.MainForm.EvrovanFormHilfeKontext = EvrovanHilfeKontextIDs.KIS
        End If
        Me.KISBaum = KISBaum

        ' Damit fenster verschoben werden kann
        EvrovanFormMouseDownEnabled = True
        ' Routes mouse-downs on the form itself to Form_MouseDown, which opens the popup on a
        ' right-click.
        EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Form_MouseDown
    End Sub

    Public Sub ShowProjekte(ByVal Adr As Adressen.Allgemein.Adresse, ByVal MitArtikelSucheFilter As Boolean)
        ' Uses ProjektStatus.Alle when the caller gives no status.
        ShowProjekte(Adr, MitArtikelSucheFilter, KISProjektauftrag.ProjektArt.ProjektStatus.Alle)
    End Sub

    Public Sub ShowProjekte(ByVal Adr As Adressen.Allgemein.Adresse, ByVal MitArtikelSucheFilter As Boolean, ByVal Art As KISProjektauftrag.ProjektArt.ProjektStatus)
        Dim dtProjekteListe As DataTable
        ' With a Nothing address, the list and the stored Adresse stay as they were.
        If Adr Is Nothing Then Exit Sub
        Me.Adresse = Adr

        ' Grid options are only saved once columns exist, which means after an earlier load; on
        ' the first call the grid has no columns.
        If grdProjekte.ColumnCount > 0 Then
            grdProjekte.SaveOptions()
        End If
        ' The chosen status is passed together with KISBaum's show-all-status flag, so a Nothing
        ' KISBaum fails here.
        dtProjekteListe = KISConnect.GetProjektaufträgeListe(Adresse, Art, MitArtikelSucheFilter, KISBaum.ProjektAlleStatusAnzeigen)

        bsProjekte.DataSource = dtProjekteListe
        grdProjekte.EvrovanDGVColsNotInvisible = New String() {"Name1", "Strasse", "PLZ", "Ort", "Bemerkung", "B_Name1", "B_Strasse", "B_PLZ", "B_Ort", "B_Bemerkung"}
        ' Clearing DataSource before reassigning it makes the grid rebind to bsProjekte even
        ' though the same BindingSource object is used again.
        grdProjekte.DataSource = Nothing
        grdProjekte.DataSource = bsProjekte
        grdProjekte.SetColumnFormat("Datum", EvrovanDataGridViewColumnFormat.Datum)
        bNavProjekte.BindingSource = bsProjekte
        If bsProjekte.DataSource IsNot Nothing Then

            ' The text bindings and the explicit address refresh run only on the first load. Later
            ' loads keep the existing bindings because they point at bsProjekte, whose DataSource
            ' is swapped.
            If Not txtBemerkung.DataBindings.Count > 0 Then
                txtBemerkung.DataBindings.Add("Text", bsProjekte, "Bemerkung")
                txtBemerkungBaustelle.DataBindings.Add("Text", bsProjekte, "B_Bemerkung")
                RechnungSetzen()
                BaustelleSetzen()

            End If

        End If
        grdProjekte.Focus()

    End Sub

#Region "Auf- und zuklappen"


    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' Popup-Menü
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            If KISBaum IsNot Nothing Then
                CreatePopUpMenue()
            End If
        End If
    End Sub

    Private Sub grdVorgänge_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdProjekte.CellMouseDown
        ' Clicks on the column header (RowIndex -1) are ignored.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' Popup-Menü
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            'Die Row muss vorher selectiert werden
            Me.bsProjekte.Position = e.RowIndex
            CreatePopUpMenue()
        End If
    End Sub

    Private Sub CreatePopUpMenue()

        Dim popUp As New Basis.Forms.PopUp(Me)
        If grdProjekte.SelectedRows.Count > 0 Then
            ' The project number comes from the first selected row. Without a selection, only
            ' KISBaum's entries appear.
            popUp.AddItem("Projekt " & UtilString.NZ(grdProjekte.SelectedRows(0).Cells("ProjektNr").Value) & " anzeigen", "Projekt", AddressOf popUp_ProjektAnzeigen_Click)
        End If

        ' KISBaum adds its own entries to the same popup.
        KISBaum.CreatePopUpMenue(popUp)
    End Sub
#End Region

    Private Sub ProjektAnzeigen()
        Dim projektnr As String
        If grdProjekte.SelectedRows.Count <= 0 Then
            Exit Sub
        Else
            projektnr = UtilString.NZ(grdProjekte.SelectedRows(0).Cells("ProjektNr").Value)
        End If

        ' An empty project number does nothing. Otherwise the wait cursor stays on while the
        ' project opens.
        If Not UtilString.IsStringLeer(projektnr) Then
            Cursor = Cursors.WaitCursor
            Dim projektAuftrag = New KISProjektauftrag(projektnr)
            projektAuftrag.OpenProjekt()
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub btnProjektAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProjektAnzeigen.Click
        ProjektAnzeigen()
    End Sub

    Private Sub bsProjekte_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bsProjekte.CurrentChanged
        ' Keeps both address boxes in step with the current row, whether it changes through the
        ' grid, the navigator or a reload.
        RechnungSetzen()
        BaustelleSetzen()
    End Sub

    Private Sub BaustelleSetzen()
        If bsProjekte.Current IsNot Nothing Then
            Dim dataRowView As DataRowView
            dataRowView = TryCast(bsProjekte.Current, DataRowView)
            If dataRowView IsNot Nothing Then
                ' This local Adresse hides the form's Adresse property, so the loaded customer
                ' address is left unchanged.
                Dim Adresse As New Adressen.Allgemein.Adresse
                Adresse.Name1 = UtilString.NZ(dataRowView.Row("B_Name1"))
                Adresse.Strasse = UtilString.NZ(dataRowView.Row("B_Strasse"))
                Adresse.PLZ = UtilString.NZ(dataRowView.Row("B_PLZ"))
                Adresse.Ort = UtilString.NZ(dataRowView.Row("B_Ort"))

                txtArbeitsstelle.Text = Adresse.GenerateAdressStr()
                ' The group caption shows the project number of the current row.
                grpProjekt.Text = String.Format("Projekt  {0}", UtilString.NZ(dataRowView.Row("ProjektNr")))
            End If
        End If
    End Sub

    Private Sub RechnungSetzen()
        'Hole Daten
        If bsProjekte.Current IsNot Nothing Then
            Dim dataRowView As DataRowView
            dataRowView = TryCast(bsProjekte.Current, DataRowView)
            If dataRowView IsNot Nothing Then
                Dim Adresse As New Adressen.Allgemein.Adresse
                ' The unprefixed columns hold the billing address, while BaustelleSetzen reads the
                ' B_ columns for the site.
                Adresse.Name1 = UtilString.NZ(dataRowView.Row("Name1"))
                Adresse.Strasse = UtilString.NZ(dataRowView.Row("Strasse"))
                Adresse.PLZ = UtilString.NZ(dataRowView.Row("PLZ"))
                Adresse.Ort = UtilString.NZ(dataRowView.Row("Ort"))

                txtAdrRechnung.Text = Adresse.GenerateAdressStr()
            End If
        End If

    End Sub

#End Region

#Region "Zugriff von Menü, Toolbar, Kontextmenu"

#Region "Kontextmenü"

    ''' <summary>
    ''' Handler for the popup item added in CreatePopUpMenue. It behaves the same as the button.
    ''' </summary>
    Protected Sub popUp_ProjektAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ProjektAnzeigen()
    End Sub

#End Region

#End Region

End Class
