' Lays out the shared detail form as a header label over a read-only, full-row-select grid and
' fills both through ListeAnzeigen. Derived forms call the two-argument constructor, set the
' header image, then pass a title, a table and the names of the amount columns. A right click asks
' the tree provider for its popup menu.
Imports Quatero.Controls
Imports Quatero.KundenInfoSystem.Allgemein

''' <summary>
''' Base of the detail forms that show one list under the coloured header: the forms for a
''' customer's small orders, one bidder's prices and one purchase order's positions.
''' </summary>
Public Class KISDetailListe
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IKISDetailForm

    Protected WithEvents KisHeaderLabel1 As New KISHeaderLabel
    Protected WithEvents grdListe As New EvrovanDataGridView

    Public Property MainForm As IBaumKISMainForm
    Public Property KISBaum As KISBaumProvider

    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub

    Public Sub New(ByVal MainForm As IBaumKISMainForm, ByVal KISBaum As KISBaumProvider)
        MyBase.New()
        Me.MainForm = MainForm
        Me.KISBaum = KISBaum
        KisHeaderLabel1.Dock = DockStyle.Top
        KisHeaderLabel1.Height = 35
        KisHeaderLabel1.BackColor = Color.FromArgb(255, 168, 125)
        KisHeaderLabel1.Font = New Font("Microsoft Sans Serif", 12.0!)
        KisHeaderLabel1.TextAlign = ContentAlignment.MiddleLeft
        KisHeaderLabel1.ImageAlign = ContentAlignment.MiddleLeft
        grdListe.Dock = DockStyle.Fill
        grdListe.ReadOnly = True
        grdListe.AllowUserToAddRows = False
        grdListe.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' The grid is added first so it gets the lower index and is docked after the header.
        ' Reversed, the grid would fill the whole form and the header would overlap it.
        Controls.Add(grdListe)
        Controls.Add(KisHeaderLabel1)
        EvrovanFormMouseDownEnabled = True
        EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Form_MouseDown
    End Sub

    Protected Sub ListeAnzeigen(ByVal Überschrift As String, ByVal Daten As DataTable, ByVal ParamArray Betragsspalten() As String)
        ' Image and text are both left-aligned, so the leading spaces keep the title from being
        ' drawn over the icon.
        KisHeaderLabel1.Text = "          " & Überschrift
        grdListe.DataSource = Nothing
        grdListe.DataSource = Daten
        For Each Spalte As String In Betragsspalten
            grdListe.SetColumnFormat(Spalte, EvrovanDataGridViewColumnFormat.Betrag)
        Next
        ' Formats are set after binding, when the table's columns exist. A column named Datum is
        ' formatted on every call, whichever table is shown.
        grdListe.SetColumnFormat("Datum", EvrovanDataGridViewColumnFormat.Datum)
    End Sub

    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Right AndAlso KISBaum IsNot Nothing Then
            ' Without a tree provider, as after the parameterless constructor, a right click shows
            ' no menu.
            KISBaum.CreatePopUpMenue(New Quatero.Basis.Forms.PopUp(Me))
        End If
    End Sub

End Class
