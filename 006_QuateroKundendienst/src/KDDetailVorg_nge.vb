' Lists records from table KleinteilKopf for either an equipment record (KDAnlage) or an address,
' and shows them in a grid with a navigator. It also mirrors the current row's billing and
' work-site address into two text boxes. A caller passes one of the two objects to ShowVorgänge,
' which stores it and runs LoadVorgänge. The single BindingSource bsVorgänge then drives the grid,
' the navigator and the bound text boxes, and through CurrentChanged it also drives the address
' fields. Right-clicks build a popup that can open the selected record by its Nummer, and KDBaum
' adds its own entries to that popup.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Controls
Imports Quatero.Kundendienst.Allgemein
Public Class KDDetailVorgänge
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IKDDetailForm

    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Stores the main form and the tree provider and sets the help context on the main form. It
    ''' also routes the base form's mouse-down to Form_MouseDown, so a right-click on the form area
    ''' opens the popup.
    ''' </summary>
    Public Sub New(ByVal nMainForm As IBaumMainForm, ByVal nKDBaum As KDBaumProvider)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        MainForm = nMainForm
        Me.MainForm.EvrovanFormHilfeKontext = EvrovanHilfeKontextIDs.Kundendienst
        KDBaum = nKDBaum

        Me.EvrovanFormMouseDownEnabled = True
        Me.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Form_MouseDown
    End Sub

    Public Property Anlage As KDAnlage
    Public Property Adresse As Adresse
    Public Property MainForm As IBaumMainForm = Nothing Implements IKDDetailForm.MainForm
    Public Property KDBaum As KDBaumProvider Implements IKDDetailForm.KDBaum

    Private Sub KDDetailVorgänge_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub

    Private Sub KDDetailVorgänge_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub
#Region "Vorgänge"
    ''' <summary>
    ''' A Nothing address is ignored, so the previous grid contents and the stored Adresse stay as
    ''' they were.
    ''' </summary>
    Public Sub ShowVorgänge(ByVal nAdresse As Adresse)
        If nAdresse Is Nothing Then Exit Sub
        Me.Adresse = nAdresse
        LoadVorgänge(nAdresse, Nothing)
    End Sub
    ''' <summary>
    ''' A Nothing equipment record is ignored, just like a Nothing address in the other overload.
    ''' </summary>
    Public Sub ShowVorgänge(ByVal nAnlage As KDAnlage)
        If nAnlage Is Nothing Then Exit Sub
        Me.Anlage = nAnlage
        LoadVorgänge(Nothing, nAnlage)
    End Sub
    ''' <summary>
    ''' Builds the WHERE filter, and an equipment record wins over an address when both are given;
    ''' with neither, nothing is loaded. For example, AnlageID 42 gives "Gruppe=1 AND
    ''' Ausstattungsnummer=42". The Datum column takes RechnungsDatum and falls back to
    ''' ErfassungsDatum when it is NULL, and the rows are ordered newest capture first.
    ''' </summary>
    Private Sub LoadVorgänge(ByVal nAdresse As Adresse, ByVal nAnlage As KDAnlage)
        Dim sSQL As String
        If Not nAnlage Is Nothing Then
            sSQL = " Ausstattungsnummer=" & nAnlage.AnlageID
        ElseIf Not nAdresse Is Nothing Then
            sSQL = " KundenNummer=" & nAdresse.Nummer
        Else
            Exit Sub
        End If

        Dim tblRegie As DataTable = KDConnect.SqlConnector.GetData("SELECT CASE WHEN [RechnungsDatum] IS NULL THEN [ErfassungsDatum] ELSE [Rechnungsdatum] END As Datum, Nummer, " &
                                                                   " dbo.AB_GetStringFromStatus([Art]) AS [Status], Bezeichnung, Suchname As Rech_Suchname," &
                                                                   " Sachbearbeiter, " &
                                                                   " InterneInfo, Sonderbemerkung As [Externe Bemerkung], Name1, Strasse, PLZ, Ort, Beschreibung, B_Name1, B_Strasse, B_PLZ, B_Ort, Monteur, [ErfassungsDatum] " &
                                                                   " FROM KleinteilKopf " &
                                                                   " WHERE Gruppe=1 AND " & sSQL &
                                                                   " ORDER BY ErfassungsDatum DESC")
        bsVorgänge.DataSource = tblRegie
        grdVorgänge.EvrovanDGVColsNotInvisible = {"Name1", "Strasse", "PLZ", "Ort", "Beschreibung", "B_Name1", "B_Strasse", "B_PLZ", "B_Ort", "Monteur"}
        ' Clearing DataSource before reassigning it makes the grid rebind to the new table, even
        ' though bsVorgänge is the same object each time.
        grdVorgänge.DataSource = Nothing
        grdVorgänge.DataSource = bsVorgänge

        grdVorgänge.SetColumnFormat("Datum", EvrovanDataGridViewColumnFormat.Datum)
        grdVorgänge.SetColumnFormat("ErfassungsDatum", EvrovanDataGridViewColumnFormat.Datum)

        bNavVorgänge.BindingSource = bsVorgänge
        ' The text box bindings are added only on the first load. They point at bsVorgänge rather
        ' than at a table, so later loads update them through the swapped DataSource. Adding a
        ' second Text binding to the same control would fail.
        If Not bsVorgänge.DataSource Is Nothing _
                        AndAlso txtBemerkung.DataBindings.Count <= 0 Then
            txtBemerkung.DataBindings.Add("Text", bsVorgänge, "Beschreibung")
            txtMonteur.DataBindings.Add("Text", bsVorgänge, "Monteur")
            RechnungSetzen()
            BaustelleSetzen()
        End If

        grdVorgänge.Focus()
    End Sub

    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' The popup needs KDBaum, because CreatePopUpMenue passes the menu to it.
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso Not Me.KDBaum Is Nothing Then
            CreatePopUpMenue()
        End If
    End Sub

    Private Sub grdVorgänge_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdVorgänge.CellMouseDown
        If e.RowIndex >= 0 AndAlso e.Button = Windows.Forms.MouseButtons.Right Then
            ' Moving Position first makes the clicked row current before the menu is built.
            bsVorgänge.Position = e.RowIndex
            CreatePopUpMenue()
        End If
    End Sub

    ''' <summary>
    ''' The "show record" entry is added only when a grid row is selected, and its label carries
    ''' that row's Nummer. KDBaum then adds its entries to the same menu.
    ''' </summary>
    Private Sub CreatePopUpMenue()
        Dim Menu As PopUp

        Menu = New PopUp(Me)
        If Me.grdVorgänge.SelectedRows.Count > 0 Then
            Menu.AddItem("Vorgang " & NZ(Me.grdVorgänge.SelectedRows(0).Cells("Nummer").Value) & " anzeigen", "Regie", AddressOf popUp_VorgangAnzeigen_Click)
        End If

        Me.KDBaum.CreatePopUpMenue(Menu)
    End Sub

    ''' <summary>
    ''' Opens the selected record through KDRegieProviderBasis using its Nummer. An empty number
    ''' does nothing, and the wait cursor is shown only for the duration of the call.
    ''' </summary>
    Private Sub VorgangAnzeigen()
        If Me.grdVorgänge.SelectedRows.Count <= 0 Then Exit Sub
        Dim sRegie As String
        sRegie = NZ(Me.grdVorgänge.SelectedRows(0).Cells("Nummer").Value)
        If Not IsStringLeer(sRegie) Then
            Me.Cursor = Cursors.WaitCursor
            KDRegieProviderBasis.ShowVorgang(sRegie)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub btnVorgangAnzeigen_Click(sender As Object, e As EventArgs) Handles btnVorgangAnzeigen.Click
        VorgangAnzeigen()
    End Sub
    Private Sub bsVorgänge_CurrentChanged(sender As Object, e As EventArgs) Handles bsVorgänge.CurrentChanged
        RechnungSetzen()
        BaustelleSetzen()
    End Sub
    ''' <summary>
    ''' Builds a temporary Adresse from the B_ columns and shows its formatted string. With no
    ''' current row, the text box keeps its previous text.
    ''' </summary>
    Private Sub BaustelleSetzen()
        Dim DRV As DataRowView
        Dim AdrBaustelle As Adresse

        If Not bsVorgänge.Current Is Nothing Then
            DRV = TryCast(bsVorgänge.Current, DataRowView)
            If Not DRV Is Nothing Then
                AdrBaustelle = New Adresse
                AdrBaustelle.Name1 = NZ(DRV.Row("B_Name1"))
                AdrBaustelle.Strasse = NZ(DRV.Row("B_Strasse"))
                AdrBaustelle.PLZ = NZ(DRV.Row("B_PLZ"))
                AdrBaustelle.Ort = NZ(DRV.Row("B_Ort"))
                Me.txtArbeitsstelle.Text = AdrBaustelle.GenerateAdressStr
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same approach as BaustelleSetzen, but it reads the billing columns Name1, Strasse, PLZ and
    ''' Ort.
    ''' </summary>
    Private Sub RechnungSetzen()
        Dim DRV As DataRowView
        Dim AdrRech As Adresse

        If Not bsVorgänge.Current Is Nothing Then
            DRV = TryCast(bsVorgänge.Current, DataRowView)
            If Not DRV Is Nothing Then
                AdrRech = New Adresse
                AdrRech.Name1 = NZ(DRV.Row("Name1"))
                AdrRech.Strasse = NZ(DRV.Row("Strasse"))
                AdrRech.PLZ = NZ(DRV.Row("PLZ"))
                AdrRech.Ort = NZ(DRV.Row("Ort"))
                Me.txtAdrRechnung.Text = AdrRech.GenerateAdressStr
            End If
        End If
    End Sub
#End Region
#Region "Neu 2009"
    ''' <summary>
    ''' Required by IKDDetailForm; it has no body, so calling it does nothing on this form.
    ''' </summary>
    Public Sub Speichern() Implements IKDDetailForm.Speichern
    End Sub
#End Region
#Region "Popup Menü"
    ''' <summary>
    ''' Uses the same path as the button, so both act on the first selected row.
    ''' </summary>
    Protected Sub popUp_VorgangAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        VorgangAnzeigen()
    End Sub

#End Region

End Class
