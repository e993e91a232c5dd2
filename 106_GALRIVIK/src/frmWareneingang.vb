''' <summary>
''' Dialog that records goods receipt for an order. On load it shows the order's process number and
''' the current date, and shows either the delivery-note or the invoice field depending on the view
''' type. On confirmation it validates the entries and writes them back into the order object it was
''' given. The OK button and Enter on it run the same validate-then-save path, while Cancel closes
''' without touching the order. The flag passed at construction relaxes validation and leaves the
''' order status unchanged, so the dialog can also just correct the numbers.
''' </summary>
Public Class frmWareneingang

      Private aOrder As clsBaseOrder
      Private view As WareneingangTyp
      Private objutil As clsUtils
      Private blnNurNummerAendern As Boolean

      ''' <summary>
      ''' The order is held as a reference and changed in place on OK, so the caller sees the
      ''' entered values after the dialog closes.
      ''' </summary>
      Public Sub New(ByRef order As clsBaseOrder, ByVal viewType As WareneingangTyp, ByVal objutil As clsUtils, ByVal NurNummerAendern As Boolean)
            InitializeComponent()
            aOrder = order
            view = viewType
            Me.objutil = objutil
            blnNurNummerAendern = NurNummerAendern

      End Sub

      Private Sub Datenbesetzen()
            lbl_VorgangNr.Text = aOrder.VorgangNr
            dtp_Date.Value = Now
            ' Only the field that matches the view type is visible, but both text boxes are still
            ' saved later, so a hidden field contributes its text as it stands.
            If view = WareneingangTyp.Lieferschein Then
                  lbl_Lieferschein.Visible = True
                  txt_lieferscheinnummer.Visible = True
                  lbl_Rechnung.Visible = False
                  txt_Rechnungsnummer.Visible = False
            ElseIf view = WareneingangTyp.Rechnung Then
                  lbl_Lieferschein.Visible = False
                  txt_lieferscheinnummer.Visible = False
                  lbl_Rechnung.Visible = True
                  txt_Rechnungsnummer.Visible = True
            End If
      End Sub

      Private Sub Datenspeichern()
            aOrder.Lieferscheinnummer = txt_lieferscheinnummer.Text
            aOrder.Rechnungsnummer = txt_Rechnungsnummer.Text
            aOrder.Rabatt = txt_Rabatt.Text
            ' Status "LL" is set only in the full goods-receipt mode. Numbers, discount, the
            ' closed flag and the delivery date are written in both modes.
            If Not blnNurNummerAendern Then
                  aOrder.Status = "LL"
            End If
            aOrder.BestellungGeschlossen = True
            aOrder.Lieferdatum = dtp_Date.Value
      End Sub

      Private Function DatenChecken() As Boolean
            ' With both numbers blank, full mode rejects the entry and focuses the delivery-note
            ' box. Number-only mode returns True at once, which skips the discount check below.
            If Trim(txt_lieferscheinnummer.Text) = "" And Trim(txt_Rechnungsnummer.Text) = "" Then
                  If Not blnNurNummerAendern Then
                        objutil.showMessageOK("Es wurde weder Lieferscheinnummer noch Rechnungsnummer angegeben", "Fehler")
                        txt_lieferscheinnummer.Focus()
                        Return False
                  Else
                        Return True
                  End If
            End If

            ' An empty discount or "0" passes unchecked. Otherwise, for example, "12.5" passes,
            ' while "100" or "abc" is rejected.
            If txt_Rabatt.Text <> "" And txt_Rabatt.Text <> "0" Then
                  Try
                        If Not IsNumeric(txt_Rabatt.Text) Or clsBaseFunctions.nz(txt_Rabatt.Text, 0) >= 100 Then
                              objutil.showMessageOK("Es wurde ein falscher Rabatt eingetragen", "Fehler")
                              txt_Rabatt.Focus()
                              Return False
                        End If
                        Return True
                  Catch ex As Exception
                        objutil.showMessageOK("Es wurde ein falscher Rabatt eingetragen", "Fehler")
                        txt_Rabatt.Focus()
                        Return False
                  End Try
            Else
                  Return True
            End If
      End Function

      Private Sub cmd_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_OK.Click
            WareneingangAbschließen()
      End Sub

      Private Sub WareneingangAbschließen()
            ' The form closes only after validation succeeds and the data is written. A failed
            ' check leaves it open with focus on the offending box.
            If DatenChecken() Then
                  Datenspeichern()
                  Me.Close()
            End If
      End Sub

      Private Sub DoWareneingang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Datenbesetzen()
            txt_lieferscheinnummer.Focus()
      End Sub

      Private Sub cmd_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Abbrechen.Click
            Me.Close()
      End Sub

      Private Sub txt_Rabatt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Rabatt.Leave
            ' Turns a decimal comma into a point and drops a percent sign, so "12,5%" becomes
            ' "12.5" before the OK check sees it.
            CType(sender, TextBox).Text = CType(sender, TextBox).Text.Replace(",", ".").Replace("%", "")
      End Sub

      ''' <summary>
      ''' Enter moves from the delivery number to the invoice number, then the date, the discount
      ''' and the OK button.
      ''' </summary>
      Private Sub txt_lieferscheinnummer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_lieferscheinnummer.KeyUp
            If e.KeyCode = Keys.Enter Then
                  txt_Rechnungsnummer.Focus()
            End If
      End Sub

      Private Sub txt_Rechnungsnummer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Rechnungsnummer.KeyUp
            If e.KeyCode = Keys.Enter Then
                  dtp_Date.Focus()
            End If
      End Sub

      Private Sub dtp_Date_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_Date.KeyUp
            If e.KeyCode = Keys.Enter Then
                  txt_Rabatt.Focus()
            End If
      End Sub

      Private Sub txt_Rabatt_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Rabatt.KeyUp
            If e.KeyCode = Keys.Enter Then
                  cmd_OK.Focus()
            End If
      End Sub

      Private Sub cmd_OK_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmd_OK.KeyUp
            If e.KeyCode = Keys.Enter Then
                  WareneingangAbschließen()
            End If
      End Sub
End Class
