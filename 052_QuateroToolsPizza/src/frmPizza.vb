' Compares pizza offers by price per unit of area and splits chosen pizzas among groups of people,
' keeping every input between sessions. Four round pizzas are entered by diameter and two
' rectangular party pizzas by two side lengths, each with a price. Three rows then pick a pizza
' number and a head count. The form's Load handler fills the text boxes through LoadPizzaSettings,
' cmdKalk_Click reads them and writes the result labels, and cmdClose_Click writes them back
' through SavePizzaSettings before closing. The registry keys and fallback numbers in the save and
' load routines match pair by pair, so renaming a key in one means renaming it in the other.
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry

''' <summary>
''' All state lives in the designer's text boxes and labels, and the form keeps no fields of its
''' own. The calculation even reads areas back from the label text it has just written.
''' </summary>
Public Class frmPizza

    ''' <summary>
    ''' Runs top to bottom in one Try: it shows the result labels, works out the six areas and cent
    ''' prices, then fills the three per-person rows. Any failed conversion jumps to the Catch, so
    ''' labels written before the failure keep their new text and later ones keep their old text.
    ''' </summary>
    Private Sub cmdKalk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKalk.Click
        Try
            ' A two-decimal approximation, so a diameter of 32 gives 16 * 16 * 3.14 = 803.84
            ' rather than about 804.25.
            Dim pi As Double = 3.14
            '----------------------------------------------------------------------
            lblFläche1.Visible = True : lblCent1.Visible = True
            ' The labels are made visible before any parsing, so they show even when an input
            ' later proves invalid and the Catch fires.
            lblFläche2.Visible = True : lblCent2.Visible = True
            lblFläche3.Visible = True : lblCent3.Visible = True
            lblFläche4.Visible = True : lblCent4.Visible = True
            lblFläche5.Visible = True : lblCent5.Visible = True
            lblFläche6.Visible = True : lblCent6.Visible = True
            '----------------------------------------------------------------------
            lblFlächeLeute1.Visible = True
            lblFlächeLeute2.Visible = True
            lblFlächeLeute3.Visible = True
            lblPreisLeute1.Visible = True
            lblPreisLeute2.Visible = True
            lblPreisLeute3.Visible = True
            '----------------------------------------------------------------------
            If txtPreis1.Text = "" Or txtPreis1.Text Is Nothing Then txtPreis1.Text = "0,00"
            ' An empty box gets zero text, so the user sees the value that was used. CDbl then
            ' reads it with the current culture's decimal separator.
            If txtPizza1.Text = "" Or txtPizza1.Text Is Nothing Then txtPizza1.Text = "0"
            '----------------------------------------------------------------------
            lblFläche1.Text = Format(((CDbl(txtPizza1.Text) / 2) * (CDbl(txtPizza1.Text) / 2) * pi), "####0.00")
            ' Cents per unit of area come from the rounded label text, not the unrounded area.
            ' With price 7 and area 803.84, 7 * 100 / 803.84 gives 0.87 cent.
            lblCent1.Text = Format(CDbl(txtPreis1.Text) * 100 / CDbl(lblFläche1.Text), "####0.00 cent")
            '----------------------------------------------------------------------
            If txtPreis2.Text = "" Or txtPreis2.Text Is Nothing Then txtPreis2.Text = "0,00"
            If txtPizza2.Text = "" Or txtPizza2.Text Is Nothing Then txtPizza2.Text = "0"
            lblFläche2.Text = Format(((CDbl(txtPizza2.Text) / 2) * (CDbl(txtPizza2.Text) / 2) * pi), "####0.00")
            lblCent2.Text = Format(CDbl(txtPreis2.Text) * 100 / CDbl(lblFläche2.Text), "####0.00 cent")
            '----------------------------------------------------------------------
            If txtPreis3.Text = "" Or txtPreis3.Text Is Nothing Then txtPreis3.Text = "0,00"
            If txtPizza3.Text = "" Or txtPizza3.Text Is Nothing Then txtPizza3.Text = "0"
            lblFläche3.Text = Format(((CDbl(txtPizza3.Text) / 2) * (CDbl(txtPizza3.Text) / 2) * pi), "####0.00")
            lblCent3.Text = Format(CDbl(txtPreis3.Text) * 100 / CDbl(lblFläche3.Text), "####0.00 cent")
            '----------------------------------------------------------------------
            If txtPreis4.Text = "" Or txtPreis4.Text Is Nothing Then txtPreis4.Text = "0,00"
            If txtPizza4.Text = "" Or txtPizza4.Text Is Nothing Then txtPizza4.Text = "0"
            lblFläche4.Text = Format(((CDbl(txtPizza4.Text) / 2) * (CDbl(txtPizza4.Text) / 2) * pi), "####0.00")
            lblCent4.Text = Format(CDbl(txtPreis4.Text) * 100 / CDbl(lblFläche4.Text), "####0.00 cent")
            '----------------------------------------------------------------------
            If txtPreis5.Text = "" Or txtPreis5.Text Is Nothing Then txtPreis5.Text = "0,00"
            If txtParty1.Text = "" Or txtParty1.Text Is Nothing Then txtParty1.Text = "0"
            ' Party pizzas are rectangles, so the area is the product of the two side boxes. Sides
            ' of 45 and 32 give 1440, and a price of 12 then yields 1200 / 1440 = 0.83 cent.
            lblFläche5.Text = Format((CDbl(txtParty1.Text) * CDbl(txtParty2.Text)), "####0.00")
            lblCent5.Text = Format(CDbl(txtPreis5.Text) * 100 / CDbl(lblFläche5.Text), "####0.00 cent")
            '----------------------------------------------------------------------
            If txtPreis6.Text = "" Or txtPreis6.Text Is Nothing Then txtPreis6.Text = "0,00"
            If txtParty3.Text = "" Or txtParty3.Text Is Nothing Then txtParty3.Text = "0"
            lblFläche6.Text = Format((CDbl(txtParty3.Text) * CDbl(txtParty4.Text)), "####0.00")
            lblCent6.Text = Format(CDbl(txtPreis6.Text) * 100 / CDbl(lblFläche6.Text), "####0.00 cent")
            '----------------------------------------------------------------------
            Select Case txtPizzaNr1.Text
                ' The pizza number is matched as the exact text "1" to "6". Any other entry
                ' matches no Case and leaves this row's labels unchanged.
                Case "1"
                    ' Both the area and the price are divided by the head count. For example,
                    ' pizza 2 with area 803.84 and price 7, shared by 2, gives 401.92 and 3.50 €.
                    lblFlächeLeute1.Text = Format((CDbl(lblFläche1.Text) / CDbl(txtLeute1.Text)), "####0.00")
                    lblPreisLeute1.Text = Format((CDbl(txtPreis1.Text) / CDbl(txtLeute1.Text)), "####0.00 €")
                Case "2"
                    lblFlächeLeute1.Text = Format((CDbl(lblFläche2.Text) / CDbl(txtLeute1.Text)), "####0.00")
                    lblPreisLeute1.Text = Format((CDbl(txtPreis2.Text) / CDbl(txtLeute1.Text)), "####0.00 €")
                Case "3"
                    lblFlächeLeute1.Text = Format((CDbl(lblFläche3.Text) / CDbl(txtLeute1.Text)), "####0.00")
                    lblPreisLeute1.Text = Format((CDbl(txtPreis3.Text) / CDbl(txtLeute1.Text)), "####0.00 €")
                Case "4"
                    lblFlächeLeute1.Text = Format((CDbl(lblFläche4.Text) / CDbl(txtLeute1.Text)), "####0.00")
                    lblPreisLeute1.Text = Format((CDbl(txtPreis4.Text) / CDbl(txtLeute1.Text)), "####0.00 €")
                Case "5"
                    lblFlächeLeute1.Text = Format((CDbl(lblFläche5.Text) / CDbl(txtLeute1.Text)), "####0.00")
                    lblPreisLeute1.Text = Format((CDbl(txtPreis5.Text) / CDbl(txtLeute1.Text)), "####0.00 €")
                Case "6"
                    lblFlächeLeute1.Text = Format((CDbl(lblFläche6.Text) / CDbl(txtLeute1.Text)), "####0.00")
                    lblPreisLeute1.Text = Format((CDbl(txtPreis6.Text) / CDbl(txtLeute1.Text)), "####0.00 €")
            End Select
            '----------------------------------------------------------------------
            Select Case txtPizzaNr2.Text
                Case "1"
                    ' Rows two and three use a pattern with a thousands group separator, unlike
                    ' row one, so large areas show grouped digits here.
                    lblFlächeLeute2.Text = Format((CDbl(lblFläche1.Text) / CDbl(txtLeute2.Text)), "##,##0.00")
                    lblPreisLeute2.Text = Format((CDbl(txtPreis1.Text) / CDbl(txtLeute2.Text)), "##,##0.00 €")
                Case "2"
                    lblFlächeLeute2.Text = Format((CDbl(lblFläche2.Text) / CDbl(txtLeute2.Text)), "##,##0.00")
                    lblPreisLeute2.Text = Format((CDbl(txtPreis2.Text) / CDbl(txtLeute2.Text)), "##,##0.00 €")
                Case "3"
                    lblFlächeLeute2.Text = Format((CDbl(lblFläche3.Text) / CDbl(txtLeute2.Text)), "##,##0.00")
                    lblPreisLeute2.Text = Format((CDbl(txtPreis3.Text) / CDbl(txtLeute2.Text)), "##,##0.00 €")
                Case "4"
                    lblFlächeLeute2.Text = Format((CDbl(lblFläche4.Text) / CDbl(txtLeute2.Text)), "##,##0.00")
                    lblPreisLeute2.Text = Format((CDbl(txtPreis4.Text) / CDbl(txtLeute2.Text)), "##,##0.00 €")
                Case "5"
                    lblFlächeLeute2.Text = Format((CDbl(lblFläche5.Text) / CDbl(txtLeute2.Text)), "##,##0.00")
                    lblPreisLeute2.Text = Format((CDbl(txtPreis5.Text) / CDbl(txtLeute2.Text)), "##,##0.00 €")
                Case "6"
                    lblFlächeLeute2.Text = Format((CDbl(lblFläche6.Text) / CDbl(txtLeute2.Text)), "##,##0.00")
                    lblPreisLeute2.Text = Format((CDbl(txtPreis6.Text) / CDbl(txtLeute2.Text)), "##,##0.00 €")
            End Select
            '----------------------------------------------------------------------
            Select Case txtPizzaNr3.Text
                Case "1"
                    lblFlächeLeute3.Text = Format((CDbl(lblFläche1.Text) / CDbl(txtLeute3.Text)), "##,##0.00")
                    lblPreisLeute3.Text = Format((CDbl(txtPreis1.Text) / CDbl(txtLeute3.Text)), "##,##0.00 €")
                Case "2"
                    lblFlächeLeute3.Text = Format((CDbl(lblFläche2.Text) / CDbl(txtLeute3.Text)), "##,##0.00")
                    lblPreisLeute3.Text = Format((CDbl(txtPreis2.Text) / CDbl(txtLeute3.Text)), "##,##0.00 €")
                Case "3"
                    lblFlächeLeute3.Text = Format((CDbl(lblFläche3.Text) / CDbl(txtLeute3.Text)), "##,##0.00")
                    lblPreisLeute3.Text = Format((CDbl(txtPreis3.Text) / CDbl(txtLeute3.Text)), "##,##0.00 €")
                Case "4"
                    lblFlächeLeute3.Text = Format((CDbl(lblFläche4.Text) / CDbl(txtLeute3.Text)), "##,##0.00")
                    lblPreisLeute3.Text = Format((CDbl(txtPreis4.Text) / CDbl(txtLeute3.Text)), "##,##0.00 €")
                Case "5"
                    lblFlächeLeute3.Text = Format((CDbl(lblFläche5.Text) / CDbl(txtLeute3.Text)), "##,##0.00")
                    lblPreisLeute3.Text = Format((CDbl(txtPreis5.Text) / CDbl(txtLeute3.Text)), "##,##0.00 €")
                Case "6"
                    lblFlächeLeute3.Text = Format((CDbl(lblFläche6.Text) / CDbl(txtLeute3.Text)), "##,##0.00")
                    lblPreisLeute3.Text = Format((CDbl(txtPreis6.Text) / CDbl(txtLeute3.Text)), "##,##0.00 €")
            End Select
        Catch ex As Exception
            ' Every exception in the calculation ends here with one generic message, whether it
            ' comes from a non-numeric box or an empty head count. No label is reset.
            EvrovanMsgBox.Show("Keine gültige eingabe!", EvrovanMsgBoxStyle.ButtonOKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Converts each box with CInt or CDbl and writes it under its key in the Pizza section. The
    ''' last argument of each call matches the fallback that LoadPizzaSettings passes for the same
    ''' key.
    ''' </summary>
    Private Sub SavePizzaSettings()
        Try
            ' CInt rounds fractional text to a whole number, with halves going to the even
            ' neighbour, so a diameter entered as 32.5 in the culture's notation is stored as 32.
            RegistryInt.SaveSetting(RegistrySection.Pizza, "Durchmesser1", CInt(txtPizza1.Text), 24)
            RegistryInt.SaveSetting(RegistrySection.Pizza, "Durchmesser2", CInt(txtPizza2.Text), 32)
            RegistryInt.SaveSetting(RegistrySection.Pizza, "Durchmesser3", CInt(txtPizza3.Text), 38)
            RegistryInt.SaveSetting(RegistrySection.Pizza, "Durchmesser4", CInt(txtPizza4.Text), 42)
            RegistryInt.SaveSetting(RegistrySection.Pizza, "Party1", CInt(txtParty1.Text), 45)
            RegistryInt.SaveSetting(RegistrySection.Pizza, "Party2", CInt(txtParty2.Text), 32)
            RegistryInt.SaveSetting(RegistrySection.Pizza, "Party3", CInt(txtParty3.Text), 60)
            RegistryInt.SaveSetting(RegistrySection.Pizza, "Party4", CInt(txtParty4.Text), 40)
            ' Prices keep their fraction because they go through CDbl and the double variant of
            ' the store.
            RegistryDouble.SaveSetting(RegistrySection.Pizza, "Preis1", CDbl(txtPreis1.Text), 5)
            RegistryDouble.SaveSetting(RegistrySection.Pizza, "Preis2", CDbl(txtPreis2.Text), 7)
            RegistryDouble.SaveSetting(RegistrySection.Pizza, "Preis3", CDbl(txtPreis3.Text), 8)
            RegistryDouble.SaveSetting(RegistrySection.Pizza, "Preis4", CDbl(txtPreis4.Text), 9)
            RegistryDouble.SaveSetting(RegistrySection.Pizza, "Preis5", CDbl(txtPreis5.Text), 12)
            RegistryDouble.SaveSetting(RegistrySection.Pizza, "Preis6", CDbl(txtPreis6.Text), 14)
            RegistryInt.SaveSetting(RegistrySection.Pizza, "Leute1", CInt(txtLeute1.Text), 2)
            RegistryInt.SaveSetting(RegistrySection.Pizza, "Leute2", CInt(txtLeute2.Text), 2)
            RegistryInt.SaveSetting(RegistrySection.Pizza, "Leute3", CInt(txtLeute3.Text), 2)
            RegistryInt.SaveSetting(RegistrySection.Pizza, "PizzaNr1", CInt(txtPizzaNr1.Text), 1)
            RegistryInt.SaveSetting(RegistrySection.Pizza, "PizzaNr2", CInt(txtPizzaNr2.Text), 2)
            RegistryInt.SaveSetting(RegistrySection.Pizza, "PizzaNr3", CInt(txtPizzaNr3.Text), 3)
        Catch ex As Exception
            ' A conversion failure stops the sequence at that key. Keys written earlier hold the
            ' new values, the rest keep what they had, and the exception text is shown.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills every input box from the Pizza section, passing a fallback number for each key. It
    ''' does not touch the result labels, which keep their designer state until the first
    ''' calculation.
    ''' </summary>
    Private Sub LoadPizzaSettings()
        Try
            ' Numbers are turned back into text with ToString, which follows the current culture.
            ' This way a loaded price uses the decimal separator that CDbl expects during the
            ' calculation.
            txtPizza1.Text = RegistryInt.GetSetting(RegistrySection.Pizza, "Durchmesser1", 24).ToString
            txtPizza2.Text = RegistryInt.GetSetting(RegistrySection.Pizza, "Durchmesser2", 32).ToString
            txtPizza3.Text = RegistryInt.GetSetting(RegistrySection.Pizza, "Durchmesser3", 38).ToString
            txtPizza4.Text = RegistryInt.GetSetting(RegistrySection.Pizza, "Durchmesser4", 42).ToString
            '
            txtParty1.Text = RegistryInt.GetSetting(RegistrySection.Pizza, "Party1", 45).ToString
            txtParty2.Text = RegistryInt.GetSetting(RegistrySection.Pizza, "Party2", 32).ToString
            txtParty3.Text = RegistryInt.GetSetting(RegistrySection.Pizza, "Party3", 60).ToString
            txtParty4.Text = RegistryInt.GetSetting(RegistrySection.Pizza, "Party4", 40).ToString
            '
            txtPreis1.Text = RegistryDouble.GetSetting(RegistrySection.Pizza, "Preis1", 5).ToString
            txtPreis2.Text = RegistryDouble.GetSetting(RegistrySection.Pizza, "Preis2", 7).ToString
            txtPreis3.Text = RegistryDouble.GetSetting(RegistrySection.Pizza, "Preis3", 8).ToString
            txtPreis4.Text = RegistryDouble.GetSetting(RegistrySection.Pizza, "Preis4", 9).ToString
            txtPreis5.Text = RegistryDouble.GetSetting(RegistrySection.Pizza, "Preis5", 12).ToString
            txtPreis6.Text = RegistryDouble.GetSetting(RegistrySection.Pizza, "Preis6", 14).ToString
            '
            txtLeute1.Text = RegistryInt.GetSetting(RegistrySection.Pizza, "Leute1", 2).ToString
            txtLeute2.Text = RegistryInt.GetSetting(RegistrySection.Pizza, "Leute2", 2).ToString
            txtLeute3.Text = RegistryInt.GetSetting(RegistrySection.Pizza, "Leute3", 2).ToString
            '
            txtPizzaNr1.Text = RegistryInt.GetSetting(RegistrySection.Pizza, "PizzaNr1", 1).ToString
            txtPizzaNr2.Text = RegistryInt.GetSetting(RegistrySection.Pizza, "PizzaNr2", 2).ToString
            txtPizzaNr3.Text = RegistryInt.GetSetting(RegistrySection.Pizza, "PizzaNr3", 3).ToString
        Catch ex As Exception
            ' As in the save routine, a failure stops loading at that key and leaves the remaining
            ' boxes with their designer text.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Saving runs before Close, and among the shown handlers this is the only caller of
        ' SavePizzaSettings. Values therefore persist when the form is closed through this button.
        SavePizzaSettings()
        Me.Close()
    End Sub

    Private Sub frmPizza_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs before the form is first shown, so the boxes hold stored or fallback values by the
        ' time the user can click cmdKalk.
        LoadPizzaSettings()
    End Sub
End Class
