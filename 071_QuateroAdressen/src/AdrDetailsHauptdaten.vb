''' <summary>Base data of the address: salutation, names, postal address and contact fields.</summary>
Public Class AdrDetailsHauptdaten
    Inherits AdrDetailsFelder

    Public ReadOnly cmbAnrede As New ComboBox With {.Name = "cmbAnrede", .Width = 200}

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        ' The field list is empty so that the fields can be added below with the Anrede combo
        ' first; the two-column panel takes label and control in turn.
        MyBase.New(nAdresse, nMainForm, {})
        FeldHinzufuegen(cmbAnrede, "Anrede")
        For Each Feld In {"Name1", "Name2", "Name3", "zuHänden", "Straße", "PLZ", "Ort", "Land",
                          "Telefon", "Fax", "Handy", "eMail", "Website", "Briefanrede", "UStIdNr"}
            FeldHinzufuegen(New Quatero.Controls.EvrovanTextBox With {.Name = "txt" & Feld, .Width = 320}, Feld)
        Next
        ' The choices are read from Anreden once, when the panel is made.
        cmbAnrede.DataSource = AdrConnect.SqlConnector.GetData("SELECT Anrede FROM Anreden ORDER BY Anrede")
        cmbAnrede.DisplayMember = "Anrede"
    End Sub
End Class
