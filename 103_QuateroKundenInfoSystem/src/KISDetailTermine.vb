' Shows the appointments of one address in a grid, together with the current appointment's
' description, billing address, work-site address and its assigned objects (personnel and
' equipment). ShowTermine loads the list into bsTermine, and every later row change raises
' CurrentChanged, which refreshes the detail fields. Right-clicking the form or a grid row opens a
' popup; its "Termin anzeigen" entry and the button both open the selected appointment through
' TerminAnzeigen. The grid selection and the bsTermine position are the state these parts share.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.FormsCore
Imports Quatero.Controls
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Adressen.Allgemein
Imports Quatero.KundenInfoSystem.Allgemein

Public Class KISDetailTermine
    Inherits Quatero.Basis.Forms.EvrovanForm

    Implements IKISDetailForm


    Public Property Adresse() As Adresse
    Public Property MainForm() As IBaumKISMainForm
    Public Property KISBaum() As KISBaumProvider

#Region " New "
    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub

    Public Sub New(ByVal MainForm As IBaumKISMainForm, ByVal KISBaum As KISBaumProvider)
        InitializeComponent()

        Me.MainForm = MainForm
        Me.MainForm.EvrovanFormHilfeKontext = EvrovanHilfeKontextIDs.KIS
        Me.KISBaum = KISBaum

        ' MouseDownEvent
        Me.EvrovanFormMouseDownEnabled = True
        ' Right clicks on the form surface are routed to Form_MouseDown, which builds the popup.
        Me.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Form_MouseDown
    End Sub
#End Region

#Region " Termine anzeigen "
    Public Sub ShowTermine(ByVal Adr As Adresse)
        ' A missing address leaves the previously shown list and details untouched.
        If Adr Is Nothing Then Exit Sub

        Me.Adresse = Adr

        ' Column options are saved only once columns exist, that is, when a list was loaded
        ' before.
        If grdTermine.ColumnCount > 0 Then
            grdTermine.SaveOptions()
        End If

        Dim dt As DataTable = KISConnect.GetTermineListe(Adresse)
        bsTermine.DataSource = dt

        ' TerminAnzeigen later reads ProjektID and LfdNr from the selected row's cells, so these
        ' columns must stay in the grid.
        grdTermine.EvrovanDGVColsNotInvisible = New String() {"ProjektID", "LfdNr", "KdNr"}
        ' Clearing the source first makes the grid bind afresh, even though bsTermine is the same
        ' object as on earlier calls.
        grdTermine.DataSource = Nothing
        grdTermine.DataSource = bsTermine

        grdTermine.SetColumnFormat("Datum", EvrovanDataGridViewColumnFormat.Datum)
        bNavTermine.BindingSource = bsTermine

        If Not bsTermine.DataSource Is Nothing Then
            ' The text binding is added only on the first load. On later calls it already exists,
            ' so this block is skipped and the detail refresh is left to CurrentChanged.
            If txtBeschreibung.DataBindings.Count <= 0 Then
                txtBeschreibung.DataBindings.Add("Text", bsTermine, "Beschreibung")

                RechnungSetzen()
                BaustelleSetzen()

                PersonalArbeitsmittelLaden()
            End If
        End If

        grdTermine.Focus()
    End Sub

#End Region

#Region " MouseDown / PopUp "
    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso Not KISBaum Is Nothing Then
            CreatePopUpMenue()
        End If
    End Sub

    Private Sub grdTermine_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdTermine.CellMouseDown
        If e.RowIndex >= 0 AndAlso e.Button = Windows.Forms.MouseButtons.Right Then
            ' Moving the position to the clicked row makes it current before the popup opens. This
            ' raises CurrentChanged, which refreshes the details for that row.
            bsTermine.Position = e.RowIndex
            CreatePopUpMenue()
        End If
    End Sub

    Private Sub CreatePopUpMenue()
        Dim popUp As New Quatero.Basis.Forms.PopUp(Me)

        ' The appointment entry is offered only when a row is selected, while KISBaum adds its own
        ' entries in every case.
        If grdTermine.SelectedRows.Count > 0 Then
            popUp.AddItem("Termin anzeigen", "Terminplaner", AddressOf popUp_TerminAnzeigen_Click)
        End If
        KISBaum.CreatePopUpMenue(popUp)
    End Sub
#End Region

#Region " Termin anzeigen "
    Private Sub TerminAnzeigen()
        If grdTermine.SelectedRows.Count <= 0 Then Exit Sub

        ' NZ turns empty cells into numbers. An appointment opens only when both keys are
        ' positive.
        Dim ProjektID As Integer = UtilInt.NZ(grdTermine.SelectedRows(0).Cells("ProjektID").Value)
        Dim LfdNr As Integer = UtilInt.NZ(grdTermine.SelectedRows(0).Cells("LfdNr").Value)

        If ProjektID > 0 AndAlso LfdNr > 0 Then
            Cursor = Cursors.WaitCursor
            ' The constructor takes LfdNr first and ProjektID second.
            Dim T As New KISTermin(LfdNr, ProjektID)
            T.ShowTermin()
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub btnTerminAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTerminAnzeigen.Click
        TerminAnzeigen()
    End Sub
#End Region

#Region " Ereignisbehandlungsroutinen "
    ''' <summary>
    ''' Every change of the current row refreshes the billing address, the work-site address and the
    ''' object list.
    ''' </summary>
    Private Sub bsVorgänge_CurrentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bsTermine.CurrentChanged
        RechnungSetzen()
        BaustelleSetzen()

        PersonalArbeitsmittelLaden()
    End Sub
#End Region

#Region " Adresse setzen "
    ''' <summary>
    ''' A temporary Adresse is filled from the AbStelle_ columns only so that GenerateAdressStr can
    ''' format it.
    ''' </summary>
    Private Sub BaustelleSetzen()
        If bsTermine.Current Is Nothing Then Exit Sub

        Dim dRow As DataRowView = TryCast(bsTermine.Current, DataRowView)
        If (dRow Is Nothing) Then Exit Sub

        Dim BaustelleAdr As New Adresse()
        BaustelleAdr.Name1 = UtilString.NZ(dRow.Row("AbStelle_KdName1"))
        BaustelleAdr.Strasse = UtilString.NZ(dRow.Row("AbStelle_KdStrasse"))
        BaustelleAdr.PLZ = UtilString.NZ(dRow.Row("AbStelle_KdPLZ"))
        BaustelleAdr.Ort = UtilString.NZ(dRow.Row("AbStelle_KdOrt"))

        txtArbeitsstelle.Text = BaustelleAdr.GenerateAdressStr()
    End Sub

    ''' <summary>
    ''' Works the same way as BaustelleSetzen, but uses the Rech_ columns for the billing address.
    ''' </summary>
    Private Sub RechnungSetzen()
        If bsTermine.Current Is Nothing Then Exit Sub

        Dim dRow As DataRowView = TryCast(bsTermine.Current, DataRowView)
        If (dRow Is Nothing) Then Exit Sub

        Dim RechnungAdr As New Adresse()
        RechnungAdr.Name1 = UtilString.NZ(dRow.Row("Rech_KdName1"))
        RechnungAdr.Strasse = UtilString.NZ(dRow.Row("Rech_KdStrasse"))
        RechnungAdr.PLZ = UtilString.NZ(dRow.Row("Rech_KdPLZ"))
        RechnungAdr.Ort = UtilString.NZ(dRow.Row("Rech_KdOrt"))

        txtAdrRechnung.Text = RechnungAdr.GenerateAdressStr()
    End Sub
#End Region

#Region " Personal / Arbeitsmittel "
    ''' <summary>
    ''' The appointment is read again by LfdNr and ProjektID on each call, and the object grid is
    ''' rebuilt from its object list.
    ''' </summary>
    Private Sub PersonalArbeitsmittelLaden()
        Dim dRow As DataRowView = TryCast(bsTermine.Current, DataRowView)
        If (dRow Is Nothing) Then Exit Sub

        Dim terminT83 As KISTermin = New KISTermin(UtilInt.NZ(dRow.Row("LfdNr")), UtilInt.NZ(dRow.Row("ProjektID")))
        terminT83.TerminNachlesen()
        ' When no appointment is found, the object grid keeps its previous contents.
        If terminT83.Termin Is Nothing Then Exit Sub

        Dim dtArbeitsMittel As DataTable = New DataTable()
        dtArbeitsMittel.Columns.Add("Bezeichnung", Type.GetType("System.String"))
        dtArbeitsMittel.Columns.Add("Typ", Type.GetType("System.String"))
        dtArbeitsMittel.Columns.Add("PersonalNr", Type.GetType("System.Int32"))

        Dim Liste As List(Of tpObjekt) = terminT83.Termin.GetObjekte()
        For Each o As tpObjekt In Liste
            Dim dr As DataRow = dtArbeitsMittel.NewRow()
            dr("Bezeichnung") = o.Bezeichnung
            dr("Typ") = o.TypBezeichnung
            ' An AngestelltenNr of 0 is stored as DBNull, so the cell is empty. For example,
            ' equipment with number 0 shows no PersonalNr, while staff number 17 shows 17.
            dr("PersonalNr") = IIf(o.AngestelltenNr = 0, DBNull.Value, o.AngestelltenNr)
            dtArbeitsMittel.Rows.Add(dr)
        Next

        grdArbeitsmittel.DataSource = Nothing
        grdArbeitsmittel.DataSource = dtArbeitsMittel
    End Sub
#End Region

    ''' <summary>
    ''' Handler for the popup entry, which shares the same routine as the button.
    ''' </summary>
    Protected Sub popUp_TerminAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        TerminAnzeigen()
    End Sub
End Class
