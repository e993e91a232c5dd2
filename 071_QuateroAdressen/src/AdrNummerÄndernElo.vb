''' <summary>
''' Shown while the archive (ELO) takes over a changed address number or name; closed by the
''' caller when ELO is done.
''' </summary>
Public Class AdrNummerÄndernElo
    Inherits Quatero.Basis.Forms.EvrovanForm

    Public Enum FeldTextOption
        NummerText
        NameText
    End Enum

    Public Sub New(ByVal nFeldTextOption As FeldTextOption)
        MyBase.New()
        Text = "ELO"
        Size = New Size(380, 110)
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                     .Text = If(nFeldTextOption = FeldTextOption.NummerText, "Die Adressnummer wird in ELO geändert ...", "Der Adressname wird in ELO geändert ...")})
    End Sub

End Class
