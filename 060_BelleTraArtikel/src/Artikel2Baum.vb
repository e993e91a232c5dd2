''' <summary>
''' Artikel2Baum extends Artikel with per-section on/off flags and three extra counters used to
''' label tree nodes for an article. Nachlesen runs the base read, then sets every section flag to
''' True, sets the bundle flag from the base's isBundleArtikel, and zeroes the counters this class
''' owns. Callers can fill those counters through the AnzahlLieferant and AnzahlAboFortsetzung
''' properties only after Nachlesen, because every later Nachlesen call resets them to 0. The
''' Get...AnzahlNodeText functions turn a count into a node-label suffix such as " (3)", or an empty
''' string when the count is 0 or negative.
''' </summary>
Public Class Artikel2Baum

    Inherits Artikel

    Private m_BestellNrAktiv As Boolean
    Private m_SchlagworteAktiv As Boolean
    Private m_sonstWaehrungAktiv As Boolean
    Private m_VerarbAktiv As Boolean
    Private m_EANAktiv As Boolean
    Private m_HyperlinksAktiv As Boolean
    Private m_CoverbildAktiv As Boolean
    Private m_GesamtumsatzAktiv As Boolean
    Private m_AboFortsetzungAktiv As Boolean

    ''' <summary>
    ''' These counters are owned by this class, unlike the inherited counts read by the other
    ''' NodeText functions, and are reset to 0 by Nachlesen.
    ''' </summary>
    Private m_AnzahlLieferant As Integer
    Private m_AnzahlHyperlinks As Integer
    Private m_AnzahlAboFortsetzung As Integer

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Only stores the key; nothing is read until Nachlesen is called, so the flags stay False and
    ''' the counters stay 0 until then.
    ''' </summary>
    Public Sub New(ArtikelIdent As Long)
        MyBase.New()
        Me.m_ArtikelIdent = ArtikelIdent
    End Sub

    ''' <summary>
    ''' The flags and counters are reset whatever the base read returns, and its response is passed
    ''' back unchanged.
    ''' </summary>
    Public Overrides Function Nachlesen(Optional ForceRead As Boolean = False) As Allgemein.ArtikelBase.ArtikelExistResponse
        Dim erg = MyBase.Nachlesen(ForceRead)
        Me.m_BestellNrAktiv = True
        Me.m_SchlagworteAktiv = True
        Me.m_sonstWaehrungAktiv = True
        Me.m_VerarbAktiv = True
        Me.m_EANAktiv = True

        Me.m_HyperlinksAktiv = True
        Me.m_CoverbildAktiv = True
        ' The ordering flag and the bundle flag below are inherited fields that this class also
        ' resets.
        Me.m_BestellungAktiv = True
        Me.m_GesamtumsatzAktiv = True
        Me.m_AboFortsetzungAktiv = True

        ' Unlike the other flags, this one is not always True: it follows whether the base reports
        ' a bundle article.
        Me.m_BundleAktiv = MyBase.isBundleArtikel

        Me.m_AnzahlLieferant = 0
        Me.m_AnzahlHyperlinks = 0
        Me.m_AnzahlAboFortsetzung = 0

        Return erg

    End Function

    ''' <summary>
    ''' For example, with 2 suppliers this returns " (2)", which is appended to the node text; with
    ''' 0 it returns "", so the node shows no number.
    ''' </summary>
    Public Function GetLieferantAnzahlNodeText() As String
        If Me.m_AnzahlLieferant > 0 Then
            Return " (" & m_AnzahlLieferant & ")"
        Else
            Return ""
        End If
    End Function
    Public Function GetAboAnzahlNodeText() As String
        If Me.m_AnzahlAbos > 0 Then
            Return " (" & m_AnzahlAbos & ")"
        Else

        End If
    End Function
    Public Function GetReservierenAnzahlNodeText() As String
        If m_AnzahlReservierungen > 0 Then
            Return " (" & m_AnzahlReservierungen & ")"
        Else
            Return ""
        End If
    End Function
    Public Function GetBestellenAnzahlNodeText() As String
        If Me.m_AnzahlBestellungen > 0 Then
            Return " (" & m_AnzahlBestellungen & ")"
        Else
            Return ""
        End If
    End Function

    Public Function GetAboFortsetzungAnzahlNodeText() As String
        If m_AnzahlAboFortsetzung > 0 Then
            Return " (" & m_AnzahlAboFortsetzung & ")"
        Else
            Return ""
        End If
    End Function

    Public Function GetKasseAnzahlNodeText() As String
        If Me.m_AnzahlKassenVorgänge > 0 Then
            Return " (" & m_AnzahlKassenVorgänge & ")"
        Else
            Return ""
        End If
    End Function

    Public Function GetRechnungAnzahlNodeText() As String
        If Me.m_AnzahlRechnungen > 0 Then
            Return " (" & m_AnzahlRechnungen & ")"
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Reads the inherited AnzahlEAN property rather than a field, so it uses whatever value that
    ''' property reports at the time of the call.
    ''' </summary>
    Public Function GetEANAnzahlNodeText() As String
        If Me.AnzahlEAN > 0 Then
            Return " (" & Me.AnzahlEAN & ")"
        Else
            Return ""
        End If
    End Function

    Public Property VerarbAktiv As Boolean
        Get
            Return m_VerarbAktiv
        End Get
        Set(value As Boolean)
            m_VerarbAktiv = value
        End Set
    End Property

    Public Property BestellNrAktiv As Boolean
        Get
            Return m_BestellNrAktiv
        End Get
        Set(value As Boolean)
            m_BestellNrAktiv = value
        End Set
    End Property

    Public Property SchlagworteAktiv As Boolean
        Get
            Return m_SchlagworteAktiv
        End Get
        Set(value As Boolean)
            m_SchlagworteAktiv = value
        End Set
    End Property

    Public Property SonstWaehrungAktiv As Boolean
        Get
            Return m_sonstWaehrungAktiv
        End Get
        Set(value As Boolean)
            m_sonstWaehrungAktiv = value
        End Set
    End Property

    Public Property EANAktiv As Boolean
        Get
            Return m_EANAktiv
        End Get
        Set(value As Boolean)
            m_EANAktiv = value
        End Set
    End Property

    Public Property GesamtumsatzAktiv As Boolean
        Get
            Return m_GesamtumsatzAktiv
        End Get
        Set(value As Boolean)
            m_GesamtumsatzAktiv = value
        End Set
    End Property

    Public Property AboFortsetzungAktiv As Boolean
        Get
            Return m_AboFortsetzungAktiv
        End Get
        Set(value As Boolean)
            m_AboFortsetzungAktiv = value
        End Set
    End Property

    Public Property AnzahlLieferant As Integer
        Get
            Return m_AnzahlLieferant
        End Get
        Set(value As Integer)
            m_AnzahlLieferant = value
        End Set
    End Property

    Public Property AnzahlAboFortsetzung As Integer
        Get
            Return m_AnzahlAboFortsetzung
        End Get
        Set(value As Integer)
            m_AnzahlAboFortsetzung = value
        End Set
    End Property
End Class
