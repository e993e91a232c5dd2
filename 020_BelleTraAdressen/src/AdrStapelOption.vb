''' <summary>
''' Holds the state that AdrStapel shares with its subforms: the group, the current function choice,
''' an optional address and a back-reference to the owning form. The two-argument constructor leaves
''' Adr as Nothing, and neither constructor sets FormStapelParent. That property stays Nothing until
''' AdrStapel's constructor assigns it. AdrStapel.SelectNode overwrites AdrStapelListeFunkAuswahl on
''' each selection, so a later read reflects the last node chosen rather than the starting value.
''' Every property is a plain read/write with no checks.
''' </summary>
Public Class AdrStapelOption
    Private m_AdrStapelListeFunkAuswahl As AdrStapelListeFunkAuswahl
    Private m_Gruppe As AdrGruppe
    Private m_Adr As BelleTra.Adressen.Adresse
    Private m_FormStapelParent As AdrStapel

    Public Sub New(ByVal nGruppe As AdrGruppe,
                   ByVal nAdrStapelListeFunkAuswahl As AdrStapelListeFunkAuswahl)

        m_Gruppe = nGruppe
        m_AdrStapelListeFunkAuswahl = nAdrStapelListeFunkAuswahl

    End Sub

    Public Sub New(ByVal nGruppe As AdrGruppe,
                   ByVal nAdrStapelListeFunkAuswahl As AdrStapelListeFunkAuswahl,
                   ByVal nAdr As BelleTra.Adressen.Adresse)

        m_Gruppe = nGruppe
        m_AdrStapelListeFunkAuswahl = nAdrStapelListeFunkAuswahl
        m_Adr = nAdr

    End Sub

    Public Property AdrStapelListeFunkAuswahl As AdrStapelListeFunkAuswahl
        Get
            Return m_AdrStapelListeFunkAuswahl
        End Get
        Set(ByVal value As AdrStapelListeFunkAuswahl)
            m_AdrStapelListeFunkAuswahl = value
        End Set
    End Property

    Public Property Gruppe As AdrGruppe
        Get
            Return m_Gruppe
        End Get
        Set(ByVal value As AdrGruppe)
            m_Gruppe = value
        End Set
    End Property

    Public Property Adr As BelleTra.Adressen.Adresse
        Get
            Return m_Adr
        End Get
        Set(ByVal value As BelleTra.Adressen.Adresse)
            m_Adr = value
        End Set
    End Property

    Public Property FormStapelParent As AdrStapel
        Get
            Return m_FormStapelParent
        End Get
        Set(ByVal value As AdrStapel)
            m_FormStapelParent = value
        End Set
    End Property

End Class
