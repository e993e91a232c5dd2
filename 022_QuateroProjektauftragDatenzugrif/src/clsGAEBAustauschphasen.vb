''' <summary>
''' Observable list of seven clsZeilentyp entries, filled in the constructor in ascending order,
''' each pairing a fixed numeric code (81 to 84, 86, 93, 94) with a German phase label.
''' </summary>
Public Class clsGAEBAustauschphasen
    Inherits System.Collections.ObjectModel.ObservableCollection(Of clsZeilentyp)

        Public Sub New()
            Add(New clsZeilentyp(81, "Leistungsverzeichnis"))
            Add(New clsZeilentyp(82, "Kostenansatz"))
            Add(New clsZeilentyp(83, "Angebotsanforderung"))
            Add(New clsZeilentyp(84, "Angebotsabgabe"))
            Add(New clsZeilentyp(86, "Auftragserteilung"))
            Add(New clsZeilentyp(93, "Preisanfrage"))
            Add(New clsZeilentyp(94, "Preisangebot"))
        End Sub
    End Class
