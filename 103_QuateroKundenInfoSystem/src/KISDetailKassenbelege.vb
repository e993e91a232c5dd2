' Shows one address's cash receipts in a grid with a navigator bar, with the list loaded through
' KISConnect.GetKassenBelegeListe. After construction, ShowKassenbelege needs a non-null address
' to fill the grid. Right-clicking the form or a grid row opens a popup menu that the KISBaum
' provider fills.
Imports Quatero.Controls
Imports Quatero.Adressen.Allgemein
Imports Quatero.KundenInfoSystem.Allgemein
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore

Public Class KISDetailKassenbelege
    Inherits EvrovanForm
    Implements IKISDetailForm

    Public Property Adresse As Quatero.Adressen.Allgemein.Adresse

    Public Property MainForm As Quatero.KundenInfoSystem.Allgemein.IBaumKISMainForm

    Public Property KISBaum As KISBaumProvider

    'Neues nicht initialisiertes Fenster anzeigen
    Public Sub New()
        ' With both arguments Nothing, no help context is set and right-clicking the form opens no
        ' menu.
        Me.New(Nothing, Nothing)
    End Sub

    'Neues Fenster anzeigen
    Public Sub New(ByVal MainForm As Quatero.KundenInfoSystem.Allgemein.IBaumKISMainForm, ByVal KISBaum As KISBaumProvider)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.MainForm = MainForm
        If Me.MainForm IsNot Nothing Then
            Me.MainForm.EvrovanFormHilfeKontext = EvrovanHilfeKontextIDs.KIS
        End If
        Me.KISBaum = KISBaum
        Me.EvrovanFormMouseDownEnabled = True
        Me.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Me.Form_MouseDown
    End Sub

    Public Sub ShowKassenbelege(ByVal Adr As Adresse, ByVal MitArtikelSucheFilter As Boolean)
        ' A null address leaves the previous address and the grid unchanged.
        If Adr Is Nothing Then
            Return
        Else
            Adresse = Adr
        End If
        ' Columns exist only after a first binding, so grid options are saved only on reloads.
        If grdKassenbelege.ColumnCount > 0 Then
            grdKassenbelege.SaveOptions()
        End If
        bsKassenbelege.DataSource = KISConnect.GetKassenBelegeListe(Adresse, MitArtikelSucheFilter)
        ' Clearing DataSource makes the grid rebind to the same binding source; formats are set
        ' after binding, once the columns exist.
        grdKassenbelege.DataSource = Nothing
        grdKassenbelege.DataSource = bsKassenbelege
        grdKassenbelege.SetColumnFormat("Datum", EvrovanDataGridViewColumnFormat.Datum)
        grdKassenbelege.SetColumnFormat("ZahlungsBetrag", EvrovanDataGridViewColumnFormat.Betrag)
        bNavKassenbelege.BindingSource = bsKassenbelege
        grdKassenbelege.Focus()

    End Sub

    Private Sub Form_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Right AndAlso Not KISBaum Is Nothing Then
            CreatePopUpMenue()
        End If
    End Sub

    Private Sub grdKassenbelege_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdKassenbelege.CellMouseDown
        If (e.RowIndex >= 0) Then
            If (e.Button = MouseButtons.Right) Then
                ' Makes the clicked row the current record before the menu is built; header clicks
                ' (RowIndex -1) are ignored.
                bsKassenbelege.Position = e.RowIndex
                CreatePopUpMenue()
            End If
        End If
    End Sub

    Private Sub CreatePopUpMenue()
        'PopUp-Menü erzeugen und anzeigen
        Dim pop As New PopUp(Me)
        KISBaum.CreatePopUpMenue(pop)
    End Sub

End Class
