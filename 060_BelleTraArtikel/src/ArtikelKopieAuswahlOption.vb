' Holds whether an article copy also copies its import blocks, read from and written to the local
' options registry section as a boolean that defaults to True when nothing is saved.
Imports Quatero.Basis.Registry

Public Class ArtikelKopieAuswahlOption
    Public Property CopyArtikelImportBlockierungen As Boolean
    Private m_RegSection As RegistrySection = Quatero.Basis.Registry.RegistrySection.Options_Local

    Sub New()

        m_RegSection = RegistrySection.Options_Local

    End Sub

    Public Sub LoadLocalDefaultOptionen()

        CopyArtikelImportBlockierungen = RegistryBool.GetSetting(m_RegSection, "CopyArtikelImportBlockierungen", True)

    End Sub

    Public Sub SaveLocalDefaultOptionen()

        RegistryBool.SaveSetting(m_RegSection, "CopyArtikelImportBlockierungen", CopyArtikelImportBlockierungen)

    End Sub

End Class
