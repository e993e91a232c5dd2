Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.FormsCore

''' <summary>
''' Every property can be reassigned after construction, so dialog handlers read whatever value
''' was last set rather than the constructor arguments.
''' </summary>
Public Class AdrStapelOption
    ' Wozu dient Option-Object
    ' Beim Aufruf des Stapels wird  ein Formular mit Button sichtbar und auch unsichtbar aufgebaut
    '  dabei legt der Aufrufer  ein Objekt dieser Klasse an und gibt es dem Showdialog mit.
    ' Innerhalb der Formulardefinition können nun die benötigten Informationen aus Option ausgewertet werden.
    ' Jedes MEntry_Klickt() und MEntry_EnableChanged()-Ereignis ergeben ein Objekt, in dem sich Option befindet,
    ' und somit erhält man vollständige Referenzierung
    ' Derzeit nur im Gebrauch für Form Adr Adressanmeldung im Entry_EnableChanged() der Frma Combo

    Sub New(ByVal nGruppe As AdrGruppe, ByVal nAdrStapelListeFunkAuswahl As AdrStapelListeFunkAuswahl)
        ' This overload leaves Adr as Nothing, so code reading Adr must handle a missing
        ' address.
        m_Gruppe = nGruppe
        m_AdrStapelListeFunkAuswahl = nAdrStapelListeFunkAuswahl
    End Sub


    ''' <summary>
    ''' Use this overload when the dialog should act on one specific address.
    ''' </summary>
    Sub New(ByVal nGruppe As AdrGruppe, ByVal nAdrStapelListeFunkAuswahl As AdrStapelListeFunkAuswahl, ByVal nAdr As Adresse)
        m_Gruppe = nGruppe
        m_AdrStapelListeFunkAuswahl = nAdrStapelListeFunkAuswahl
        m_Adr = nAdr
    End Sub


    Private m_AdrStapelListeFunkAuswahl As AdrStapelListeFunkAuswahl

    Public Property AdrStapelListeFunkAuswahl() As AdrStapelListeFunkAuswahl
        Get
            Return m_AdrStapelListeFunkAuswahl
        End Get
        Set(value As AdrStapelListeFunkAuswahl)
            m_AdrStapelListeFunkAuswahl = value
        End Set
    End Property


    ' Parentform
    Private m_Gruppe As AdrGruppe

    Public Property Gruppe() As AdrGruppe
        Get
            Return m_Gruppe
        End Get
        Set(value As AdrGruppe)
            m_Gruppe = value
        End Set
    End Property


    Private m_Adr As Adresse

    Public Property Adr() As Adresse
        Get
            Return m_Adr
        End Get
        Set(value As Adresse)
            m_Adr = value
        End Set
    End Property


    ''' <summary>
    ''' No constructor sets the parent batch form; the caller must assign FormStapelParent,
    ''' otherwise it stays Nothing.
    ''' </summary>
    Private m_FormStapelParent As AdrStapel

    Public Property FormStapelParent() As AdrStapel
        Get
            Return m_FormStapelParent
        End Get
        Set(value As AdrStapel)
            m_FormStapelParent = value
        End Set
    End Property


End Class
