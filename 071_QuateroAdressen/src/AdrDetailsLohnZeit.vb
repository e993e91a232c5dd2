''' <summary>Wages and rates of a staff address: fields of the address row.</summary>
Public Class AdrDetailsLohnZeit
    Inherits AdrDetailsFelder

    Public ReadOnly txtStundenlohn As New Quatero.Controls.EvrovanTextBox With {.Name = "txtStundenlohn", .Width = 320}

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        ' No fields are passed in: the hourly wage box, a public field, is added first, then the
        ' rate boxes.
        MyBase.New(nAdresse, nMainForm, {})
        FeldHinzufuegen(txtStundenlohn, "Stundenlohn")
        For Each Feld In {"LohnkostenProStunde", "VerrechnungssatzProStunde", "ProvisionsSatz"}
            FeldHinzufuegen(New Quatero.Controls.EvrovanTextBox With {.Name = "txt" & Feld, .Width = 320}, Feld)
        Next
    End Sub
End Class
