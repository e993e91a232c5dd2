' Shows an order dialog for one offered article and confirms a purchase quantity in two stages.
' Loading fills the labels and starts in quantity-entry mode. The order button checks the quantity
' and then switches to confirmation mode, where the binding notice, the acceptance checkbox and
' the final button appear. Only the final button stores the quantity and clears the cancel flag
' before closing, so a caller reads Menge and Canceled after the dialog closes.
Imports System.Windows.Forms
Imports Quatero.Artikel

Public Class frmBuyAngebot
    Inherits LightForm

    Private artikel As clsBaseArtikel
    Private objutil As New clsUtils
    Private intMenge As Integer
    ''' <summary>
    ''' Starts True so that closing through the cancel button or the window frame reports a
    ''' cancellation; only startOrder sets it False.
    ''' </summary>
    Private blnCanceled As Boolean = True
    ''' <summary>
    ''' Captured at load before the form is shrunk, so setVisibilityOrder can restore the full
    ''' height.
    ''' </summary>
    Private intBaseHeight As Integer = 0


    Public Sub New(ByVal artikel As clsBaseArtikel, ByVal mainform As Form)
        Me.artikel = artikel
        Me.InitializeComponent()
        objutil.setlocation(Me, mainform)
    End Sub

    Private Sub frmBuyAngebot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        intBaseHeight = Me.Height
        ' Daten setzen bzw. anzeigen
        Call Datensetzen()
        cmd_MiniMaxi.Visible = False ' bei Dialogen schlicht unnötig

        ' Shrinks the form to end 20 pixels below the order button, which cuts off the
        ' confirmation controls until setVisibilityOrder restores the height.
        Me.Height = cmd_Bestellen.Top + cmd_Bestellen.Height + 20
    End Sub

    Private Sub Datensetzen()
        ' EAN wins over ISBN; if both are empty, the label keeps its designer text.
        If artikel.EAN <> "" Then
            lbl_ISBN.Text = artikel.EAN
        ElseIf artikel.ISBN <> "" Then
            lbl_ISBN.Text = artikel.ISBN
        End If
        lbl_Titel.Text = artikel.Titel
        ' Only the first price entry is shown, e.g. 12.5 becomes 12.50 with the WKZ value appended
        ' directly.
        lbl_Preis.Text = Format(artikel.Preise(0).VKBrutto, "0.00") & artikel.Preise(0).WKZ

        lbl_Versandkosten.Text = artikel.Versandkosten
        lbl_Versandkosten_Ausland.Text = artikel.VersandkostenAusland
        picCover.Image = artikel.Image
        If picCover.Image Is Nothing Then
            picCover.Image = My.Resources.Resources.Buch
        End If
        updateHinweistext()
        setVisibilityOrder(False)
    End Sub

    Private Sub updateHinweistext()
        txt_HinweisText.Text = "Hiermit Bestellen Sie kostenpflichtig " & txt_Menge.Text & " Exemplar(e) des Titels """ & lbl_Titel.Text & """ (ISBN: " & lbl_ISBN.Text & ") zum Preis von " & lbl_Preis.Text & ". (zzgl. Versandkosten)" & vbNewLine & vbNewLine & "Der Kauf kann nicht rückgängig gemacht werden und ist bindend."
    End Sub

    Private Sub cmd_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Abbrechen.Click
        Me.Close()
    End Sub


    Private Sub cmd_Bestellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Bestellen.Click
        If IsNumeric(txt_Menge.Text) Then
            ' A quantity above the available amount is replaced by that maximum, and the dialog
            ' stays in entry mode.
            If CInt(txt_Menge.Text) > artikel.MengeLieferbar Then
                objutil.showPushInfo("Bestellmenge ist größer als die angebotene Menge. Es Sind maximal " & artikel.MengeLieferbar.ToString() & " Exemplare verfügbar.", 10)
                txt_Menge.Text = artikel.MengeLieferbar
                Return
            End If
        Else
            objutil.showPushInfo("Bestellmenge ist keine gültige Zahl.", 5)
            txt_Menge.Text = 1
            Return
        End If

        setVisibilityOrder(True)
    End Sub

    Private Sub startOrder()
        ' The text was validated before confirmation mode and is disabled there, so it still holds
        ' the checked number.
        intMenge = CInt(txt_Menge.Text)
        blnCanceled = False
        Me.Close()
    End Sub

    Private Sub setVisibilityOrder(ByVal isVisible As Boolean)
        cmd_Bestellen.Visible = Not isVisible
        cmd_Abbrechen.Visible = Not isVisible
        txt_Menge.Enabled = Not isVisible
        txt_HinweisText.Visible = isVisible
        chk_Accept.Visible = isVisible
        cmd_BestellenAbschließen.Visible = isVisible

        ' Rebuilds the notice so it quotes the current quantity.
        updateHinweistext()

        Me.Height = intBaseHeight ' alte Form wieder
    End Sub

    Public ReadOnly Property Menge() As Integer
        Get
            Return intMenge
        End Get
    End Property

    Public ReadOnly Property Canceled() As Boolean
        Get
            Return blnCanceled
        End Get
    End Property

    Private Sub cmd_BestellenAbschließen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_BestellenAbschließen.Click
        startOrder()
    End Sub

    Private Sub chk_Accept_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Accept.CheckedChanged
        ' The final order button is enabled only while the acceptance box is checked.
        If CType(sender, CheckBox).Checked = True Then
            cmd_BestellenAbschließen.Enabled = True
        Else
            cmd_BestellenAbschließen.Enabled = False
        End If
    End Sub
End Class
