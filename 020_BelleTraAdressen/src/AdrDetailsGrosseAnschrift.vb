''' <summary>The full postal address block of the address.</summary>
Public Class AdrDetailsGrosseAnschrift
    Inherits AdrDetailsFelder

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        MyBase.New(nAdresse, nMainForm, {"Anrede", "Anrede_Titel", "Name1", "Name2", "Name3", "zuHänden", "Strasse", "PLZ", "Ort", "Land"})
    End Sub
End Class
