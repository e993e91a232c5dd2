''' <summary>Prints a list (telephone list, short list, data sheet) of the picked addresses.</summary>
Public Class AdrStapelListen
    Inherits AdrStapelFunktion

    Private ReadOnly cmbListe As New ComboBox With {.Name = "cmbListe", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 200}

    Public Sub New()
        MyBase.New()
        ' The combo offers these three form types, and Drucken casts SelectedItem back to the
        ' enum.
        cmbListe.DataSource = {AdrDrucken.FormularTyp.TelefonListe, AdrDrucken.FormularTyp.KurzListe, AdrDrucken.FormularTyp.Datenblatt}
        pnlFunktion.Controls.Add(cmbListe)
        NeuerButton("Vorschau", Sub() Drucken(True))
        NeuerButton("Drucken", Sub() Drucken(False))
    End Sub

    Private Sub Drucken(ByVal Vorschau As Boolean)
        ' The preview's choice is stored before the print reads the batch.
        GewaehlteAdressen()
        Dim Typ As AdrDrucken.FormularTyp = CType(cmbListe.SelectedItem, AdrDrucken.FormularTyp)
        ' A False result from Drucken_Stapel is reported as an empty choice.
        If Not New AdrDrucken().Drucken_Stapel(Typ, Vorschau, 1) Then MsgBox("Keine Adresse ausgewählt.", MsgBoxStyle.Exclamation, "Listen")
    End Sub
End Class
