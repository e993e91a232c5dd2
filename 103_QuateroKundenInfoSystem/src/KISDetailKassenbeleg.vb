' Shows one cash receipt from the customer info system as a detail form. ShowKassenbeleg fills the
' header, the date, a grid of positions with a navigator, and the payment total. The constructor
' links the form to a main form, which gets the KIS help context, and to a tree provider, which
' builds the context menu when the form is right-clicked. Without a tree provider, right-clicks do
' nothing.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Controls
Imports Quatero.KundenInfoSystem.Allgemein

Public Class KISDetailKassenbeleg
    Implements IKISDetailForm

#Region "Public Properties"

    Public Property Kassenbeleg() As KISKassenbeleg
    Public Property MainForm() As IBaumKISMainForm
    Public Property KISBaum() As KISBaumProvider

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Leaves both links empty, so no help context is set and right-clicks open no menu.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, Nothing)

    End Sub

    Public Sub New(ByVal MainForm As IBaumKISMainForm, ByVal KISBaum As KISBaumProvider)

        InitializeComponent()
        Me.MainForm = MainForm
        If Me.MainForm IsNot Nothing Then
            Me.MainForm.EvrovanFormHilfeKontext = EvrovanHilfeKontextIDs.KIS
        End If

        Me.KISBaum = KISBaum

        'rechte Maustaste soll gehen
        Me.EvrovanFormMouseDownEnabled = True
        Me.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Form_MouseDown

    End Sub

#End Region

#Region "IKISDetailForm Members"

    Private Sub KISDetailKassenbeleg_Load(sender As Object, e As System.EventArgs) Handles Me.Load

    End Sub

    Public Sub ShowKassenbeleg(ByVal Kassenbeleg As KISKassenbeleg)

        ' A Nothing receipt leaves whatever was shown before unchanged.
        If Kassenbeleg Is Nothing Then Exit Sub

        Me.Kassenbeleg = Kassenbeleg

        KisHeaderLabel1.Text = "          Kassenbeleg " & Me.Kassenbeleg.BelegNr

        txtDatum.Text = Kassenbeleg.Datum.ToShortDateString

        bsPositionen.DataSource = Me.Kassenbeleg.GetPositionen
        bNavPositionen.BindingSource = bsPositionen

        ' bsPositionen is the same object on every call, so clearing the grid first forces it to
        ' rebind to the new positions before they are formatted below.
        grdPositionen.DataSource = Nothing
        grdPositionen.DataSource = bsPositionen

        grdPositionen.SetColumnFormat("VK", EvrovanDataGridViewColumnFormat.Betrag)
        grdPositionen.SetColumnFormat("Rabatt", EvrovanDataGridViewColumnFormat.Prozent)

        ' These lookups by name need the rebound grid to have a Menge column.
        grdPositionen.Columns("Menge").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdPositionen.Columns("Menge").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        grdPositionen.SetColumnsSortMode(DataGridViewColumnSortMode.NotSortable)

        lblGesamt.Text = Format(UtilDouble.NZ(Kassenbeleg.ZahlungsBetrag), "#,##0.00")

    End Sub

#End Region

#Region "Private Methods"

    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Only a right-click with a tree provider present creates a popup, which is then passed to
        ' the provider's CreatePopUpMenue.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If KISBaum IsNot Nothing Then
                Dim PopUp1 As New PopUp(Me)
                KISBaum.CreatePopUpMenue(PopUp1)
            End If
        End If

    End Sub

#End Region

End Class
