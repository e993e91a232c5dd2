''' <summary>
''' Preisspiegel Vorgänge mit Kunden/Lieferanten 
''' </summary>
Public Class KISDetailPreisspiegelVorgänge
    Inherits Basis.Forms.EvrovanForm
    Implements IKISDetailForm

    ''' <summary>
    ''' Adresse  
    ''' </summary>
    Public Property Adresse As Adressen.Allgemein.Adresse
    ''' <summary>
    ''' Zugriff auf die zugehörende MainForm
    ''' </summary>
    Public Property MainForm As Allgemein.IBaumKISMainForm

    ''' <summary>
    ''' Zugriff auf die KISBaum Steuerung
    ''' </summary>
    Public Property KISBaum As KISBaumProvider

    ''' <summary>
    ''' Konstruktor für den Designer
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Konstruktor mit den übergebenen MainForm und KISBaum.
    ''' </summary>
    Public Sub New(ByVal MainForm As Allgemein.IBaumKISMainForm, ByVal KISBaum As KISBaumProvider)
        InitializeComponent()
        Me.MainForm = MainForm
        If Me.MainForm IsNot Nothing Then
            Me.MainForm.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.KIS
        End If
        Me.KISBaum = KISBaum
        Me.EvrovanFormMouseDownEnabled = True
        Me.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Form_MouseDown
    End Sub

    ''' <summary>
    ''' Preisspiegel-Vorgänge zur Adresse anzeigen
    ''' </summary>
    ''' <param name="Adr">Adresse, für die die Preisspiegel-Vorgänge angezeigt werden.</param>
    Public Sub ShowPreisspiegelVorgänge(ByVal Adr As Adressen.Allgemein.Adresse, ByVal MitArtikelSucheFilter As Boolean)
        ' With no address, the previous list and Adresse stay unchanged.
        If Adr Is Nothing Then Exit Sub
        Adresse = Adr
        ' Saves the current column settings before rebinding. On the first call the grid has no
        ' columns, so there is nothing to save.
        If grdVorgänge.ColumnCount > 0 Then
            grdVorgänge.SaveOptions()
        End If

        bsVorgänge.DataSource = KISConnect.GetPreisspiegelVorgängeListe(Adresse, MitArtikelSucheFilter)

        ' Clearing the grid's data source first makes it bind anew, because bsVorgänge is the same
        ' instance on every call.
        grdVorgänge.DataSource = Nothing
        grdVorgänge.DataSource = bsVorgänge
        ' The Datum column exists only after binding, so the format is applied here.
        grdVorgänge.SetColumnFormat("Datum", Quatero.Controls.EvrovanDataGridViewColumnFormat.Datum)

        bNavVorgänge.BindingSource = bsVorgänge
        grdVorgänge.Focus()
    End Sub

    ''' <summary>
    ''' Wenn Form angeklickt wird ContextMenu-Ausführung testen.
    ''' </summary>
    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' KISBaum is Nothing when the form is built with the designer constructor.
            If Not KISBaum Is Nothing Then CreatePopUpMenue()
        End If
    End Sub


    ''' <summary>
    ''' Wenn auf Tabelle mit rechter Maustaste  angeklickt wird ContextMenu-Ausführung starten.
    ''' </summary>
    Private Sub grdVorgänge_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdVorgänge.CellMouseDown
        If e.RowIndex >= 0 AndAlso e.Button = Windows.Forms.MouseButtons.Right Then
            ' RowIndex is -1 for the header row, which is excluded. The current record follows the
            ' right-clicked row before the menu opens.
            bsVorgänge.Position = e.RowIndex
            CreatePopUpMenue()
        End If
    End Sub

    ''' <summary>
    ''' Popup-Menüen anzeigen.
    ''' </summary>
    Private Sub CreatePopUpMenue()
        Dim pu As New Basis.Forms.PopUp(Me)
        KISBaum.CreatePopUpMenue(pu)
    End Sub
End Class
