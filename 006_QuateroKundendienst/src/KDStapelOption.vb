' Carries the settings for a KDStapel view: the chosen list function, an optional address, filter
' type, due type, usage mode, filter object, view option, overwrite-message flag and the owning
' KDStapel form. Each shorter constructor forwards to the four-argument one, which stores the list
' function, the address and the filter type. The address is Nothing when a constructor does not
' take one. Every other setting starts from its property initializer, and callers change it
' afterwards.
Imports Quatero.Kundendienst.Allgemein
Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen

Public Class KDStapelOption

    ''' <summary>
    ''' Filter type used by the constructors that take none.
    ''' </summary>
    Private Const DEFAULT_FILTER_TYP = KDStapelProvider.KDStapelFilterTyp.WartungsAufträgeNachFälligkeit
    Private Const DEFAULT_FILTER_FÄLLIGTYP = KDStapelProvider.KDStapelFilterFälligTyp.NurWartung
    Private Const DEFAULT_VERWENDUNG = KDStapelProvider.KDStapelVerwendung.Eingrenzung

    Public Property KDStapelVerwendungAuswahl As KDStapelProvider.KDStapelVerwendung = KDStapelProvider.KDStapelVerwendung.Eingrenzung
    Public Property KDStapelFilterTypAuswahl As KDStapelProvider.KDStapelFilterTyp = KDStapelProvider.KDStapelFilterTyp.WartungsAufträgeNachFälligkeit
    Public Property KDStapelFilterFälligTypAuswahl As KDStapelProvider.KDStapelFilterFälligTyp = KDStapelProvider.KDStapelFilterFälligTyp.NurWartung
    ''' <summary>
    ''' Each option object gets its own new KDEingrFilter, so changing one instance's filter leaves
    ''' the others untouched.
    ''' </summary>
    Public Property KDStapelFilter As New KDStapelProvider.KDEingrFilter
    Public Property KDStapelAnsichtAuswahl As KDStapelAnsichtOption = KDStapelAnsichtOption.Standard
    ''' <summary>
    ''' Starts True, so the overwrite message stays on unless a caller turns it off.
    ''' </summary>
    Public Property KDStapelÜberschreibenMeldung As Boolean = True
    Sub New(ByVal nKDStapelListeFunkAuswahl As KDStapelListeFunkAuswahl)
        MyClass.New(nKDStapelListeFunkAuswahl, Nothing, DEFAULT_FILTER_TYP)
    End Sub
    Sub New(ByVal nKDStapelListeFunkAuswahl As KDStapelListeFunkAuswahl, ByVal nKDStapelFilterTypAuswahl As KDStapelProvider.KDStapelFilterTyp)
        MyClass.New(nKDStapelListeFunkAuswahl, Nothing, nKDStapelFilterTypAuswahl)
    End Sub
    Sub New(ByVal nKDStapelListeFunkAuswahl As KDStapelListeFunkAuswahl, ByVal nAdr As Adressen.Allgemein.Adresse)
        MyClass.New(nKDStapelListeFunkAuswahl, nAdr, DEFAULT_FILTER_TYP)
    End Sub
    ''' <summary>
    ''' Property initializers run before this body, so the filter type passed in replaces the
    ''' initializer's default.
    ''' </summary>
    Sub New(ByVal nKDStapelListeFunkAuswahl As KDStapelListeFunkAuswahl, ByVal nAdr As Adressen.Allgemein.Adresse, ByVal nKDStapelFilterTypAuswahl As KDStapelProvider.KDStapelFilterTyp)
        m_KDStapelListeFunkAuswahl = nKDStapelListeFunkAuswahl
        m_Adr = nAdr
        KDStapelFilterTypAuswahl = nKDStapelFilterTypAuswahl
    End Sub

#Region " Properties "

    Private m_KDStapelListeFunkAuswahl As KDStapelListeFunkAuswahl
    Public Property KDStapelListeFunkAuswahl() As KDStapelListeFunkAuswahl
        Get
            Return m_KDStapelListeFunkAuswahl
        End Get
        Set(ByVal value As KDStapelListeFunkAuswahl)
            m_KDStapelListeFunkAuswahl = value
        End Set
    End Property

    Private m_Adr As Adressen.Allgemein.Adresse
    Public Property Adr() As Adressen.Allgemein.Adresse
        Get
            Return m_Adr
        End Get
        Set(ByVal value As Adressen.Allgemein.Adresse)
            m_Adr = value
        End Set
    End Property

    ''' <summary>
    ''' No constructor sets this; it stays Nothing until a caller assigns the parent form.
    ''' </summary>
    Private m_FormStapelParent As KDStapel
    Public Property FormStapelParent() As KDStapel
        Get
            Return m_FormStapelParent
        End Get
        Set(ByVal value As KDStapel)
            m_FormStapelParent = value
        End Set
    End Property

#End Region

End Class
