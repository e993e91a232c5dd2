''' <summary>Bank and payment terms of the address: fields of the address row.</summary>
Public Class AdrDetailsKonto
    Inherits AdrDetailsFelder

    Public ReadOnly txtBankname As New Quatero.Controls.EvrovanTextBox With {.Name = "txtBankName", .Width = 320}

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        ' The fields are added here rather than passed in, so the bank name box, kept as a public
        ' field, comes first.
        MyBase.New(nAdresse, nMainForm, {})
        FeldHinzufuegen(txtBankname, "BankName")
        For Each Feld In {"IBAN", "BIC", "KontoInhaber", "Mandatsnummer", "FibuKontonummer", "Zahlungsfrist", "Skontofrist", "Skonto", "Rabatt", "PreisGruppe"}
            FeldHinzufuegen(New Quatero.Controls.EvrovanTextBox With {.Name = "txt" & Feld, .Width = 320}, Feld)
        Next
        ' A check box with an empty label, as the base makes for a field name starting with "?".
        FeldHinzufuegen(New CheckBox With {.Name = "chkMahnen", .Text = "Mahnen", .AutoSize = True}, "")
    End Sub
End Class
