''' <summary>
''' A dialog for offering copies of an article to a buyer who is looking for it. Load fills the
''' article labels and shows only the quantity step. Bestellen checks the quantity against
''' artikel.BELLETRA_MengeGesucht, then reveals the offer text and the accept checkbox. Only the
''' finish button, which the checkbox enables, stores the quantity and clears Canceled before
''' closing, so the caller reads Menge and Canceled once the form is closed.
''' </summary>
Public Class frmSellGesuch

    Private artikel As clsBaseArtikel
    Private objutil As New clsUtils

    Private intMenge As Integer
    ''' <summary>
    ''' Stays True unless startOrder runs, so closing by Abbrechen or by the window frame reports a
    ''' cancel.
    ''' </summary>
    Private blnCanceled As Boolean = True
    Private intBaseHeight As Integer = 0

    Public ReadOnly Property Menge As Integer
        Get
            Return intMenge
        End Get
    End Property
    Public ReadOnly Property Canceled As Boolean
        Get
            Return blnCanceled
        End Get
    End Property

    Public Sub New(ByVal artikel As clsBaseArtikel, mainform As Windows.Forms.Form)
        Me.artikel = artikel
        InitializeComponent()
        objutil.setlocation(Me, mainform)
    End Sub


    Private Sub frmSellGesuch_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Must be captured before the height is shrunk below, because setVisibilityOrder restores
        ' this full height.
        intBaseHeight = Me.Height
        Datensetzen()
        cmd_MiniMaxi.Visible = False
        ' Runs after Datensetzen, whose setVisibilityOrder call resets the full height, and trims
        ' the form to end 20 pixels below cmd_Bestellen.
        Me.Height = (cmd_Bestellen.Top + cmd_Bestellen.Height + 20)
    End Sub

    Private Sub Datensetzen()
        ' Artikeldaten eintragen
        If artikel.EAN <> "" Then
            lbl_ISBN.Text = artikel.EAN
        ElseIf artikel.ISBN <> "" Then
            lbl_ISBN.Text = artikel.ISBN
        End If
        lbl_Titel.Text = artikel.Titel
        ' Only the first price entry is shown, so Preise needs at least one element.
        lbl_Preis.Text = Format(artikel.Preise(0).VKBrutto, "0.00") & artikel.Preise(0).WKZ

        updateHinweistext()
        setVisibilityOrder(False)
    End Sub

    Private Sub updateHinweistext()
        ' Hinweistext anpassen
        txt_HinweisText.Text = _
           "Hiermit unterbreite ich dem Suchenden folgendes Angebot: " _
          & " Ich verkaufe " & txt_Menge.Text & " Exemplar(e) des Titels """ & lbl_Titel.Text & """ (ISBN: " & lbl_ISBN.Text & ") zum Preis von " & lbl_Preis.Text & _
           "." & vbCrLf & vbCrLf
    End Sub

    Private Sub cmd_Abbrechen_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Abbrechen.Click
        Me.Close()
    End Sub

    Private Sub cmd_Bestellen_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Bestellen.Click
        If (IsNumeric(txt_Menge.Text)) Then
            ' Example: 3 copies sought and 5 entered shows the message, resets the field to 3 and
            ' waits for another click.
            If (CInt(txt_Menge.Text) > artikel.BELLETRA_MengeGesucht) Then
                objutil.showPushInfo("Verkaufsmenge ist größer als die gesuchte Menge. Der Käufer braucht maximal " & artikel.BELLETRA_MengeGesucht.ToString() & " Exemplar(e).", 10)
                txt_Menge.Text = artikel.BELLETRA_MengeGesucht
                Return
            End If
        Else
            objutil.showPushInfo("Verkaufsmenge ist keine gültige Zahl.", 5)
            txt_Menge.Text = 1
            Return
        End If

        setVisibilityOrder(True)
    End Sub

    Private Sub startOrder()
        ' Bestellvorgang einleiten
        intMenge = txt_Menge.Text
        blnCanceled = False
        Me.Close()
    End Sub

    Private Sub setVisibilityOrder(isVisible As Boolean)

        cmd_Bestellen.Visible = Not isVisible
        cmd_Abbrechen.Visible = Not isVisible
        txt_HinweisText.Visible = isVisible
        chk_Accept.Visible = isVisible
        cmd_BestellenAbschließen.Visible = isVisible

        ' Rebuilt here so the offer text carries the quantity that has just been checked.
        updateHinweistext()

        ' Restores the full height so the revealed confirmation controls fit.
        Me.Height = intBaseHeight
    End Sub

    Private Sub cmd_BestellenAbschließen_Click(sender As Object, e As EventArgs) Handles cmd_BestellenAbschließen.Click
        startOrder()
    End Sub

    Private Sub chk_Accept_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Accept.CheckedChanged
        If CType(sender, CheckBox).Checked Then
            cmd_BestellenAbschließen.Enabled = True
        Else
            cmd_BestellenAbschließen.Enabled = False
        End If
    End Sub
End Class
