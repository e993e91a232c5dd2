' Shows the details of a single service order: its header with status, its item list, and its
' purchase, sale and statistics totals. The constructor stores the main form and the tree provider
' and wires up the right-click handler. ShowVorgang then loads and displays all data for one order
' and finally enables the documents button. The button clicks and the popup menu entries call the
' same private helpers, so both paths behave identically. Purchase prices are hidden when the tree
' provider's EKPreiseAnzeigen flag is off.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilDouble
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Forms.UtilGUI
Imports Quatero.Kundendienst.Allgemein
Imports System.Windows.Forms
Imports Quatero.KundenInfoSystem.Allgemein
Imports Quatero.Basis.FormsCore
Imports Quatero.Controls
Imports System.IO

Public Class KISDetailVorgang
    Inherits EvrovanForm
    Implements IKISDetailForm

    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub

    Public Sub New(ByVal MainForm As IBaumKISMainForm, ByVal KISBaum As KISBaumProvider)

        ' Dieser Aufruf ist fuer den Designer erforderlich.
        InitializeComponent()

        Me.MainForm = MainForm
        Me.MainForm.EvrovanFormHilfeKontext = EvrovanHilfeKontextIDs.KIS
        Me.KISBaum = KISBaum

        Me.EvrovanFormMouseDownEnabled = True
        Me.EvrovanFormMouseDownOption.MouseDownEvent = New MouseEventHandler(AddressOf Form_MouseDown)


        ' Passes the tree provider's purchase-price flag for the field group "Rohertrag_EKFelder",
        ' so those fields follow the same setting as the EK grid column.
        FelderEinAusBlenden("Rohertrag_EKFelder", Me.KISBaum.EKPreiseAnzeigen)
    End Sub

    Private Sub KISDetailVorgang_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Builds a bold copy of the label font that keeps its family, size, unit and character
        ' set. The other two headings get the same Font object, so all three headings look alike.
        lblÜberschrift_Einkauf.Font = _
                New Font(lblÜberschrift_Einkauf.Font.FontFamily, lblÜberschrift_Einkauf.Font.Size, FontStyle.Bold _
                ,                                                                                  lblÜberschrift_Einkauf.Font.Unit, lblÜberschrift_Einkauf.Font.GdiCharSet, lblÜberschrift_Einkauf.Font.GdiVerticalFont)
        lblÜberschrift_Verkauf.Font = lblÜberschrift_Einkauf.Font
        lblÜberschrift_Statistik.Font = lblÜberschrift_Einkauf.Font
    End Sub

    Public Property Vorgang() As KISRegieauftrag

    Public Property MainForm() As IBaumKISMainForm


    Public Property KISBaum() As KISBaumProvider

    Public Sub ShowVorgang(ByVal Vorgang As KISRegieauftrag)
        ' An order without a number is ignored, and whatever was shown before stays on screen.
        If Vorgang Is Nothing OrElse IsStringLeer(Vorgang.Nummer) Then Exit Sub

        Me.Vorgang = Vorgang

        KisHeaderLabel1.Text = "          Vorgang " + Me.Vorgang.Nummer
        txtDatum.Text = Vorgang.GetDatum.ToShortDateString()
        txtInfo.Text = Vorgang.InterneInfo

        ' Only the first header row is used. If no row comes back, the status box keeps its old
        ' text and the title gets no status part, e.g. "Vorgang 4711" instead of "Vorgang 4711 -
        ' <Status> <NummerNachArt>".
        Dim tblKopf As DataTable = KDRegieProviderBasis.GetVorgangKopf(Me.Vorgang.Nummer)
        If tblKopf IsNot Nothing AndAlso tblKopf.Rows.Count > 0 Then
            txtStatus.Text = UtilString.NZ(tblKopf.Rows(0)("ABA_Status"))
            KisHeaderLabel1.Text += " - " + UtilString.NZ(tblKopf.Rows(0)("Status"))
            ' The comparison binds before Not, so the extra number is appended only when it is not
            ' empty.
            If Not IsStringLeer(Me.Vorgang.NummerNachArt) = True Then
                KisHeaderLabel1.Text += " " + Me.Vorgang.NummerNachArt
            End If
        End If

        bsPositionen.DataSource = KDRegieProviderBasis.GetVorgangPositionen(Me.Vorgang.Nummer)
        ' Clearing the grid's data source first makes it rebuild its columns from the new source
        ' when another order is shown.
        bNavPositionen.BindingSource = bsPositionen : grdPositionen.DataSource = Nothing
        grdPositionen.DataSource = bsPositionen
        grdPositionen.SetColumnFormat("EK", EvrovanDataGridViewColumnFormat.Betrag)
        grdPositionen.SetColumnFormat("VK", EvrovanDataGridViewColumnFormat.Betrag)
        grdPositionen.SetColumnFormat("Rabatt", EvrovanDataGridViewColumnFormat.Prozent)
        grdPositionen.Columns("Menge").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdPositionen.Columns("Menge").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdPositionen.SetColumnsSortMode(DataGridViewColumnSortMode.NotSortable)

        ' The EK column is only hidden here. It is also recorded in the grid's
        ' EvrovanDGVColsNotInvisible list.
        If KISBaum.EKPreiseAnzeigen = False Then
            grdPositionen.Columns("EK").Visible = False
            grdPositionen.EvrovanDGVColsNotInvisible = New String() {"EK"}
        End If

        Dim VorgangSummen As KDRegieProviderBasis.RegieVorgangSummen = KDRegieProviderBasis.GetVorgangGesamt(Me.Vorgang.Nummer)
        ' NZ turns missing totals into 0. The format uses group separators and two decimals from
        ' the current culture, e.g. 1234.5 becomes "1,234.50" under an English culture.
        lblGesamtNetto.Text = Format(UtilDouble.NZ(VorgangSummen.GesamtNetto), "#,##0.00")
        lblGesamtBrutto.Text = Format(UtilDouble.NZ(VorgangSummen.GesamtBrutto), "#,##0.00")

        ' The values are passed unformatted through CStr; any display formatting is left to the
        ' text controls.
        txtEinkaufLohn.EvrovanText = CStr(UtilDouble.NZ(VorgangSummen.Lohn_Einkauf))
        txtEinkaufMaterial.EvrovanText = CStr(UtilDouble.NZ(VorgangSummen.Material_Einkauf))
        txtVerkaufLohn.EvrovanText = CStr(UtilDouble.NZ(VorgangSummen.Lohn_Verkauf))
        txtVerkaufMaterial.EvrovanText = CStr(UtilDouble.NZ(VorgangSummen.Material_Verkauf))
        txtVerkaufZuAbschlag.EvrovanText = CStr(UtilDouble.NZ(VorgangSummen.Zuschlag_Verkauf))
        txtStatistikLohnzuschlag.EvrovanText = CStr(UtilDouble.NZ(VorgangSummen.Lohn_Zuschlag))
        txtStatistikMaterialzuschlag.EvrovanText = CStr(UtilDouble.NZ(VorgangSummen.Material_Zuschlag))
        txtStatistikRohertrag.EvrovanText = CStr(UtilDouble.NZ(VorgangSummen.Rohertrag))
        txtStatistikRohertragProStunde.EvrovanText = CStr(UtilDouble.NZ(VorgangSummen.Rohertrag_Stunde))

        ' Must run after Me.Vorgang is set, because the button state depends on that order's
        ' document folder.
        SetDatenBilderStatus()
    End Sub

    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Only the right button opens the menu, and only when a tree provider exists. The
        ' documents entry mirrors the current enabled state of btnDatenBilder.
        If e.Button = MouseButtons.Right AndAlso KISBaum IsNot Nothing Then

            ' PopUp-Menü anzeigen
            Dim popUp As Basis.Forms.PopUp = New Basis.Forms.PopUp(Me)
            popUp.AddItem("Vorgang anzeigen", "Regie", AddressOf popUp_VorgangAnzeigen_Click)
            popUp.AddItem("Daten / Bilder", "Dokumente", AddressOf popUp_DatenBilder_Click, btnDatenBilder.Enabled)
            KISBaum.CreatePopUpMenue(popUp)
        End If
    End Sub


    Private Sub btnVorgangAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVorgangAnzeigen.Click
        VorgangAnzeigen()
    End Sub

    Private Sub btnDatenBilder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDatenBilder.Click
        DatenBilderÖffnen()
    End Sub

    Private Sub VorgangAnzeigen()
        If KISBaum IsNot Nothing AndAlso Me.Vorgang IsNot Nothing Then
            ' Shows a wait cursor while the order is opened by the provider.
            Me.Cursor = Cursors.WaitCursor
            KDRegieProviderBasis.ShowVorgang(Me.Vorgang.Nummer)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub DatenBilderÖffnen()
        Try
            ' Process.Start opens the folder path with the shell. Any failure, including a missing
            ' order or folder, is caught and shown as a warning box.
            Process.Start(Vorgang.GetDokumentenPfad)
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Achtung")
        End Try
    End Sub

    ''' <summary>
    ''' The button is enabled only when an order is set and its document folder exists; every other
    ''' case disables it.
    ''' </summary>
    Private Sub SetDatenBilderStatus()
        If Me.Vorgang IsNot Nothing Then
            Dim pfad As String = Vorgang.GetDokumentenPfad()
            If Directory.Exists(pfad) Then
                Me.btnDatenBilder.Enabled = True
                Return
            End If
        End If
        Me.btnDatenBilder.Enabled = False
    End Sub


    ' ** PopUp-Ereignisse **
    Protected Sub popUp_VorgangAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The popup entries reuse the button helpers, so the menu and the buttons act the same
        ' way.
        VorgangAnzeigen()
    End Sub
    Protected Sub popUp_DatenBilder_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        DatenBilderÖffnen()
    End Sub
End Class
