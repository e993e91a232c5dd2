Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Belletra.Basis.Variables

Partial Public Class AdrDetailsKonto

    ''' <summary>A cost-centre row still being edited is committed before the panel goes.</summary>
    Private Sub AdrDetailsKonto_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        bsKostenstellen.EndEdit()
    End Sub

    ''' <summary>The hidden helper button follows the panel's edit mode; the dependent fields follow it.</summary>
    Private Sub btnEnabledStatus_EnabledChanged(sender As Object, e As EventArgs) Handles btnEnabledStatus.EnabledChanged
        SetControlStatus()
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.AdrBaum IsNot Nothing Then m_MainForm.AdrBaum.SelectAnlegenNode(AdrBaum.AdressDetail.Grunddaten)
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.AdrBaum IsNot Nothing Then m_MainForm.AdrBaum.SelectAnlegenNode(AdrBaum.AdressDetail.Kontakt)
    End Sub

    ''' <summary>Opens a new invoicing document (credit note) for the address, in .NET or in Access.</summary>
    Private Sub btnGutschriftErzeugen_Click(sender As Object, e As EventArgs) Handles btnGutschriftErzeugen.Click
        If GlobalVar.DotNetAktiv_Rechnung Then
            Dim Faktura As New Belletra.Faktura.Access.InteropStart
            Faktura.init(Registry.RegistryStr.RegistryFirma)
            Faktura.OpenFakturaAnlegenFromForms(m_Adresse)
        ElseIf AdrConnect.isAccessAktiv Then
            App.AccessApplication.Run("ActivateAccess")
            App.AccessApplication.Run("KleinteileAnlegen", UtilString.NZ(CInt(m_Adresse.Gruppe)), UtilString.NZ(m_Adresse.Nummer))
        End If
    End Sub

    ''' <summary>
    ''' German IBAN of bank code and account number: DE, two check digits (98 minus the remainder
    ''' modulo 97 of BLZ, account number padded to ten digits and "131400"), BLZ, account number.
    ''' </summary>
    Private Shared Function IBANBerechnen(ByVal BLZ As String, ByVal KontoNr As String) As String
        BLZ = BLZ.Replace(" ", "") : KontoNr = KontoNr.Replace(" ", "")
        If BLZ.Length <> 8 OrElse KontoNr.Length = 0 OrElse KontoNr.Length > 10 OrElse Not (BLZ & KontoNr).All(AddressOf Char.IsDigit) Then Return ""
        Dim Basis As String = BLZ & KontoNr.PadLeft(10, "0"c)
        Return "DE" & (98 - Rest97(Basis & "131400")).ToString("00") & Basis
    End Function

    ''' <summary>Remainder modulo 97 of a long digit string (letters count as 10 to 35).</summary>
    Private Shared Function Rest97(ByVal Ziffern As String) As Integer
        Dim Rest As Integer = 0
        For Each c In Ziffern
            For Each z In If(Char.IsDigit(c), CStr(c), CStr(AscW(Char.ToUpperInvariant(c)) - 55))
                Rest = (Rest * 10 + AscW(z) - 48) Mod 97
            Next
        Next
        Return Rest
    End Function

    Private Sub btnIBANBerechnen_Click(sender As Object, e As EventArgs) Handles btnIBANBerechnen.Click
        Dim IBAN As String = IBANBerechnen(UtilString.NZ(txtBLZ.Text), UtilString.NZ(txtKontoNr.Text))
        If IBAN = "" Then
            MsgBox("Die IBAN wird aus einer achtstelligen BLZ und einer Kontonummer bis zehn Stellen berechnet.", MsgBoxStyle.Exclamation, "IBAN")
        Else
            txtIBAN.Text = IBAN
        End If
    End Sub

    ''' <summary>A typed account number gives the IBAN at once when the bank code is there.</summary>
    Private Sub txtKontoNr_TextDurchEingabeGeaendert(sender As Object, e As EventArgs) Handles txtKontoNr.TextDurchEingabeGeaendert
        Dim IBAN As String = IBANBerechnen(UtilString.NZ(txtBLZ.Text), UtilString.NZ(txtKontoNr.Text))
        If IBAN <> "" Then txtIBAN.Text = IBAN
    End Sub

    ''' <summary>An IBAN is right when it gives 1 modulo 97 with its first four characters moved to the end.</summary>
    Private Sub txtIBAN_Leave(sender As Object, e As EventArgs) Handles txtIBAN.Leave
        Dim IBAN As String = UtilString.NZ(txtIBAN.Text).Replace(" ", "").ToUpperInvariant
        If IBAN = "" Then Return
        If IBAN.Length < 15 OrElse Not IBAN.All(AddressOf Char.IsLetterOrDigit) OrElse Rest97(IBAN.Substring(4) & IBAN.Substring(0, 4)) <> 1 Then
            MsgBox("Die IBAN " & IBAN & " ist nicht gültig.", MsgBoxStyle.Exclamation, "IBAN")
        End If
    End Sub

    ''' <summary>A new SEPA mandate reference: the customer number and today's date.</summary>
    Private Sub btnNeueMandatNr_Click(sender As Object, e As EventArgs) Handles btnNeueMandatNr.Click
        txtMandatsreferenznummer.Text = m_Adresse.Nummer & "-" & Today.ToString("yyyyMMdd")
    End Sub

    ''' <summary>Edits the rating lights and offers the new list.</summary>
    Private Sub cmd_AmpelBearbeiten_Click(sender As Object, e As EventArgs) Handles cmd_AmpelBearbeiten.Click
        Using frm As New AdrDetailsBonitaetsgruppen
            frm.ShowDialog(Me)
        End Using
        cmbBonitätsampel.DataSource = Nothing
        loadBonitaetsAmpel()
    End Sub

End Class
