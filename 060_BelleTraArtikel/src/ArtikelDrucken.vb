' Supplies print-related helpers for articles and two plain filter containers. ArtikelDrucken
' builds a print engine object from the application's data path, local path and database
' connection string, and it nests an enum of form types and a filter for printing notes.
' ArtikelEingrFilter holds from/to text bounds for matchcode, description, name, publisher and
' ISBN, plus an optional extended filter object. Nothing here reads those bounds, so their meaning
' is set by the code that consumes them.
Imports BelleTra.Artikel.Allgemein.ArtikelConnect
Imports Belletra.Artikel.Allgemein
Public Class ArtikelDrucken

    Public Enum FormularTyp
        TODOLISTE = 7300
    End Enum

    ''' <summary>
    ''' Filter for printing notes. With the parameterless constructor every member keeps its
    ''' initializer: stack selection is on, no clerk or recorder is set, and both date ranges run
    ''' between far-apart bounds.
    ''' </summary>
    Public Class NotizDruckFilter
        Public Property StapelAuswahl As Boolean = True
        Public Property Sachbearbeiter As String = Nothing
        Public Property Erfasser As String = Nothing
        Public Property ErfassungsDatumVon As Date = #1/1/1900#
        Public Property ErfassungsDatumBis As Date = #12/31/2999#
        Public Property WiedervorlageDatumVon As Date = #1/1/1900#
        Public Property WiedervorlageDatumBis As Date = #12/31/2999#
        Public Property Wiedervorlage As Boolean = False

        Public Sub New()
        End Sub
        ''' <summary>
        ''' Sets only the two switches, and the clerk, the recorder and all four date bounds keep
        ''' their defaults. For example, New(False, True) yields StapelAuswahl False, Wiedervorlage
        ''' True and Sachbearbeiter Nothing.
        ''' </summary>
        Public Sub New(nStapelAuswahl As Boolean, nWiedervorlage As Boolean)
            StapelAuswahl = nStapelAuswahl
            Wiedervorlage = nWiedervorlage
        End Sub

    End Class

    ''' <summary>
    ''' Each call returns a new engine instance whose three settings are read once, at call time,
    ''' from the application-wide path and connection values. A later change to those values does
    ''' not reach an instance that was already created.
    ''' </summary>
    Public Shared Function getDruckengineObject() As lorreZo.FormAusdrucke
        Dim b As New lorreZo.FormAusdrucke
        b.Datenpfad = Quatero.Basis.App.ProgPfad.DatenPfad
        b.LokalerPfad = Quatero.Basis.App.ProgPfad.LokalerPfad
        b.ConnectString = Quatero.Basis.Datenbank.SQLConnect.ConnectionString
        Return b
    End Function

    ''' <summary>
    ''' Creates an ArtikelDrucken instance, discards it, and returns True in every case.
    ''' </summary>
    Public Shared Function CreateArtikelFormulartypen() As Boolean
        Dim ad As New ArtikelDrucken
        Return True
    End Function
End Class

Public Class ArtikelEingrFilter
    Dim m_UnterGruppe As Integer = -1
    ''' <summary>
    ''' Each text bound starts as "%", which in a SQL LIKE pattern matches any text. The setters
    ''' accept any string, including Nothing, without checks.
    ''' </summary>
    Dim m_MatchcodeVon As String = "%"
    Dim m_MatchcodeBis As String = "%"
    Dim m_BezeichnungVon As String = "%"
    Dim m_BezeichnungBis As String = "%"
    Dim m_Name1Von As String = "%"
    Dim m_Name1Bis As String = "%"
    Dim m_VerlagVon As String = "%"
    Dim m_VerlagBis As String = "%"
    Dim m_ISBNVon As String = "%"
    Dim m_ISBNBis As String = "%"
    Dim m_Markiert As Boolean = False
    Dim m_ErweitertFilter As ArtikelEingrenzFilterErweitert = Nothing

    Property MatchcodeVon As String
        Get
            Return m_MatchcodeVon
        End Get
        Set(value As String)
            m_MatchcodeVon = value
        End Set
    End Property
    Property MatchcodeBis As String
        Get
            Return m_MatchcodeBis
        End Get
        Set(value As String)
            m_MatchcodeBis = value
        End Set
    End Property
    Property BezeichnungVon As String
        Get
            Return m_BezeichnungVon
        End Get
        Set(value As String)
            m_BezeichnungVon = value
        End Set
    End Property
    Property BezeichnungBis As String
        Get
            Return m_BezeichnungBis
        End Get
        Set(value As String)
            m_BezeichnungBis = value
        End Set
    End Property
    Property Name1Von As String
        Get
            Return m_Name1Von
        End Get
        Set(value As String)
            m_Name1Von = value
        End Set
    End Property
    Property Name1Bis As String
        Get
            Return m_Name1Bis
        End Get
        Set(value As String)
            m_Name1Bis = value
        End Set
    End Property
    Property VerlagVon As String
        Get
            Return m_VerlagVon
        End Get
        Set(value As String)
            m_VerlagVon = value
        End Set
    End Property
    Property VerlagBis As String
        Get
            Return m_VerlagBis
        End Get
        Set(value As String)
            m_VerlagBis = value
        End Set
    End Property

    Property ISBNVon As String
        Get
            Return m_ISBNVon
        End Get
        Set(value As String)
            m_ISBNVon = value
        End Set
    End Property
    Property ISBNBis As String
        Get
            Return m_ISBNBis
        End Get
        Set(value As String)
            m_ISBNBis = value
        End Set
    End Property

    ''' <summary>
    ''' Stays Nothing until a caller assigns an extended filter.
    ''' </summary>
    Property ErweitertFilter As ArtikelEingrenzFilterErweitert
        Get
            Return m_ErweitertFilter
        End Get
        Set(value As ArtikelEingrenzFilterErweitert)
            m_ErweitertFilter = value
        End Set
    End Property
End Class
