' Extends Adresse with the data a tree view needs for one address: whether each related record
' kind exists, how many entries each holds, and how many files are in its document folder.
' Nachlesen fills all of this with one query keyed by Gruppe and Nummer, plus a folder scan. The
' Get...AnzahlNodeText functions turn the counts into label suffixes. The properties only hold
' values, so they mean nothing until Nachlesen runs, except AnzahlDokumente, which counts on first
' access.
Imports Quatero.Basis
Imports Quatero.Adressen.Allgemein
Public Class AdresseBaum
    Inherits Adresse

    Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Sets only the key fields; nothing is loaded until Nachlesen is called. The base class's
    ''' parameterless constructor still runs implicitly first.
    ''' </summary>
    Sub New(ByVal Nummer As Integer, ByVal Gruppe As AdrGruppe)
        m_Nummer = Nummer
        m_Gruppe = Gruppe
    End Sub

    ''' <summary>
    ''' Runs the base reload first, then reads the tree configuration and the counts. If no Adressen
    ''' row matches, every flag and count keeps its previous value.
    ''' </summary>
    Public Overrides Sub Nachlesen()
        MyBase.Nachlesen()

        ' Only VisibleKalkulation is used from this configuration; it decides the Kalkulation node
        ' instead of any table data.
        Dim Vorgaben As New Basis.Vorgaben.AdrAnlegen.AdrAnsehenBaumKonfiguration
        Vorgaben.VorgabenLesen()

        Dim CurrentCommand As SqlClient.SqlCommand
        Dim AllData As DataTable

        CurrentCommand = AdrConnect.SqlConnector.CreateSqlCommand
        ' Each ...Aktiv column is 1 when at least one row in the related table has the same group
        ' and number, else 0, and the Anzahl columns are the plain counts. Example: two Telefon
        ' rows give KontaktAktiv 1 and AnzahlKontakte 2. AdressenInteressen joins on AdrNr instead
        ' of AdrNummer. There is no Aktiv column for AdressenKalkulationsGruppen and no count for
        ' AdressenUserdef or AdressenInteressen.
        CurrentCommand.CommandText = "SELECT " & _
                                    "CASE WHEN (SELECT COUNT(*) FROM Telefon As t WHERE t.AdrGruppe=a.Gruppe AND t.AdrNummer=a.Nummer) > 0 THEN 1 ELSE 0 END As KontaktAktiv, " & _
                                    " CASE WHEN (SELECT COUNT(*) FROM AdressenLogbuch As al WHERE al.AdrGruppe=a.Gruppe AND al.AdrNummer=a.Nummer) > 0 THEN 1 ELSE 0 END As NotizenAktiv, " & _
                                    " CASE WHEN (SELECT COUNT(*) FROM AdressenUserdef As ad WHERE ad.AdrGruppe=a.Gruppe AND ad.AdrNummer=a.Nummer) > 0 THEN 1 ELSE 0 END As SelektionAktiv, " & _
                                    " CASE WHEN (SELECT COUNT(*) FROM AdressenStatistik As s WHERE s.AdrGruppe=a.Gruppe AND s.AdrNummer=a.Nummer) > 0 THEN 1 ELSE 0 END As StatistikAktiv, " & _
                                    " CASE WHEN (SELECT COUNT(*) FROM AdressenInteressen As ai WHERE ai.AdrGruppe=a.Gruppe AND ai.AdrNr=a.Nummer) > 0 THEN 1 ELSE 0 END As InteressenAktiv, " & _
                                    " CASE WHEN (SELECT COUNT(*) FROM AdressenHyperlinks As ah WHERE ah.AdrGruppe=a.Gruppe AND ah.AdrNummer=a.Nummer) > 0 THEN 1 ELSE 0 END As HyperlinksAktiv, " & _
                                    " (SELECT COUNT(*) FROM AdressenLogbuch As alg WHERE alg.AdrGruppe=a.Gruppe AND alg.AdrNummer=a.Nummer) As AnzahlNotizen, " & _
                                    " (SELECT COUNT(*) FROM Telefon As atl WHERE atl.AdrGruppe=a.Gruppe AND atl.AdrNummer=a.Nummer) As AnzahlKontakte, " & _
                                    " (SELECT COUNT(*) FROM AdressenHyperlinks As ahy WHERE ahy.AdrGruppe=a.Gruppe AND ahy.AdrNummer=a.Nummer) As AnzahlHyperlinks, " & _
                                    " (SELECT COUNT(*) FROM AdressenStatistik As ast WHERE ast.AdrGruppe=a.Gruppe AND ast.AdrNummer=a.Nummer) As AnzahlStatistik, " & _
                                    " (SELECT COUNT(*) FROM AdressenKalkulationsGruppen As akg WHERE akg.AdrGruppe=a.Gruppe AND akg.AdrNummer=a.Nummer) As AnzahlKalkGruppen " & _
                                    " FROM Adressen As a " & _
                                    " WHERE(a.Gruppe = @Gruppe And a.Nummer = @Nummer) "

        ' Group and number go in as parameters, so they are never spliced into the SQL text.
        CurrentCommand.Parameters.AddWithValue("@Gruppe", m_Gruppe)
        CurrentCommand.Parameters.AddWithValue("@Nummer", m_Nummer)

        AllData = AdrConnect.SqlConnector.GetData(CurrentCommand)

        ' Only the first row is read. A Nothing table or an empty result skips every assignment
        ' below.
        If Not AllData Is Nothing AndAlso AllData.Rows.Count > 0 Then
            m_KontaktAktiv = Datentypen.UtilBool.NZ(AllData.Rows(0).Item("KontaktAktiv"))
            m_NotizenAktiv = Datentypen.UtilBool.NZ(AllData.Rows(0).Item("NotizenAktiv"))
            m_SelektionAktiv = Datentypen.UtilBool.NZ(AllData.Rows(0).Item("SelektionAktiv"))
            m_StatistikAktiv = Datentypen.UtilBool.NZ(AllData.Rows(0).Item("StatistikAktiv"))
            m_InteressenAktiv = Datentypen.UtilBool.NZ(AllData.Rows(0).Item("InteressenAktiv"))
            m_HyperlinksAktiv = Datentypen.UtilBool.NZ(AllData.Rows(0).Item("HyperlinksAktiv"))
            ' Kalkulation visibility follows the configuration even when the address has no
            ' calculation groups.
            m_KalkulationAktiv = Vorgaben.VisibleKalkulation
            ' The document node is always enabled once the address is found, whether or not the
            ' folder holds files.
            m_DokumenteAktiv = True

            m_AnzahlNotizen = Datentypen.UtilInt.NZ(AllData.Rows(0).Item("AnzahlNotizen"))
            m_AnzahlKontakte = Datentypen.UtilInt.NZ(AllData.Rows(0).Item("AnzahlKontakte"))
            m_AnzahlHyperlinks = Datentypen.UtilInt.NZ(AllData.Rows(0).Item("AnzahlHyperlinks"))
            m_AnzahlStatistik = Datentypen.UtilInt.NZ(AllData.Rows(0).Item("AnzahlStatistik"))
            m_AnzahlKalkGruppen = Datentypen.UtilInt.NZ(AllData.Rows(0).Item("AnzahlKalkGruppen"))

            ' Counting here replaces the -1 sentinel, so AnzahlDokumente will not scan again; each
            ' later Nachlesen rescans.
            m_AnzahlDokumente = GetAnzahlDokumente()
        End If
    End Sub

    ''' <summary>
    ''' Example: 3 notes give " (3)" to append to the node label, while 0 gives an empty string so
    ''' no count is shown. The functions below follow the same rule for their own counts.
    ''' </summary>
    Public Function GetNotizAnzahlNodeText() As String
        If AnzahlNotizen > 0 Then
            Return " (" & AnzahlNotizen & ")"
        Else
            Return ""
        End If
    End Function

    Public Function GetKontakteAnzahlNodeText() As String
        If AnzahlKontakte > 0 Then
            Return " (" & AnzahlKontakte & ")"
        Else
            Return ""
        End If
    End Function

    Public Function GetHyperlinksAnzahlNodeText() As String
        If AnzahlHyperlinks > 0 Then
            Return " (" & AnzahlHyperlinks & ")"
        Else
            Return ""
        End If
    End Function

    Public Function GetStatistikAnzahlNodeText() As String
        If AnzahlStatistik > 0 Then
            Return " (" & AnzahlStatistik & ")"
        Else
            Return ""
        End If
    End Function

    Public Function GetKalkulationAnzahlNodeText() As String
        If AnzahlKalkGruppen > 0 Then
            Return " (" & AnzahlKalkGruppen & ")"
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Reading AnzahlDokumente here may trigger the folder scan if Nachlesen has not filled it yet.
    ''' </summary>
    Public Function GetDokumenteAnzahlNodeText() As String
        If AnzahlDokumente > 0 Then
            Return " (" & AnzahlDokumente & ")"
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Counts the files in the address's document folder and in all its subfolders; folders
    ''' themselves are not counted. A folder that does not exist gives 0. Example: two files at the
    ''' top and one in a subfolder give 3.
    ''' </summary>
    Private Function GetAnzahlDokumente() As Integer
        GetAnzahlDokumente = 0
        Dim DokumentenPfad As String = MyBase.GetDokumentenPfad

        If System.IO.Directory.Exists(DokumentenPfad) Then
            Dim DokumentenDatein() As String = IO.Directory.GetFiles(DokumentenPfad, "*.*", IO.SearchOption.AllDirectories)
            If Not DokumentenDatein Is Nothing Then
                GetAnzahlDokumente = DokumentenDatein.Count
            End If
        End If
    End Function

    ''' <summary>
    ''' The Aktiv and Anzahl properties below are plain stores: setting one neither writes to the
    ''' database nor changes its matching flag.
    ''' </summary>
    Public Property KontaktAktiv() As Boolean
        Get
            Return m_KontaktAktiv
        End Get
        Set(value As Boolean)
            m_KontaktAktiv = value
        End Set
    End Property

    Public Property NotizenAktiv() As Boolean
        Get
            Return m_NotizenAktiv
        End Get
        Set(value As Boolean)
            m_NotizenAktiv = value
        End Set
    End Property

    Public Property SelektionAktiv() As Boolean
        Get
            Return m_SelektionAktiv
        End Get
        Set(value As Boolean)
            m_SelektionAktiv = value
        End Set
    End Property

    Public Property StatistikAktiv() As Boolean
        Get
            Return m_StatistikAktiv
        End Get
        Set(value As Boolean)
            m_StatistikAktiv = value
        End Set
    End Property

    Public Property InteressenAktiv() As Boolean
        Get
            Return m_InteressenAktiv
        End Get
        Set(value As Boolean)
            m_InteressenAktiv = value
        End Set
    End Property

    Public Property HyperlinksAktiv() As Boolean
        Get
            Return m_HyperlinksAktiv
        End Get
        Set(value As Boolean)
            m_HyperlinksAktiv = value
        End Set
    End Property

    Public Property KalkulationAktiv() As Boolean
        Get
            Return m_KalkulationAktiv
        End Get
        Set(value As Boolean)
            m_KalkulationAktiv = value
        End Set
    End Property

    Public Property DokumenteAktiv() As Boolean
        Get
            Return m_DokumenteAktiv
        End Get
        Set(value As Boolean)
            m_DokumenteAktiv = value
        End Set
    End Property

    Public Property AnzahlNotizen() As Integer
        Get
            Return m_AnzahlNotizen
        End Get
        Set(value As Integer)
            m_AnzahlNotizen = value
        End Set
    End Property

    Public Property AnzahlKontakte() As Integer
        Get
            Return m_AnzahlKontakte
        End Get
        Set(value As Integer)
            m_AnzahlKontakte = value
        End Set
    End Property

    Public Property AnzahlHyperlinks() As Integer
        Get
            Return m_AnzahlHyperlinks
        End Get
        Set(value As Integer)
            m_AnzahlHyperlinks = value
        End Set
    End Property

    Public Property AnzahlStatistik() As Integer
        Get
            Return m_AnzahlStatistik
        End Get
        Set(value As Integer)
            m_AnzahlStatistik = value
        End Set
    End Property

    Public Property AnzahlKalkGruppen() As Integer
        Get
            Return m_AnzahlKalkGruppen
        End Get
        Set(value As Integer)
            m_AnzahlKalkGruppen = value
        End Set
    End Property

    ''' <summary>
    ''' Lazy: -1 means not yet counted, so the first read scans the folder and caches the result.
    ''' There is no setter, so the count stays as it is until Nachlesen runs again.
    ''' </summary>
    Public ReadOnly Property AnzahlDokumente() As Integer
        Get
            If m_AnzahlDokumente = -1 Then
                m_AnzahlDokumente = GetAnzahlDokumente()
            End If
            Return m_AnzahlDokumente
        End Get
    End Property

    Private m_KontaktAktiv As Boolean
    Private m_NotizenAktiv As Boolean
    Private m_SelektionAktiv As Boolean
    Private m_StatistikAktiv As Boolean
    Private m_InteressenAktiv As Boolean
    Private m_HyperlinksAktiv As Boolean
    Private m_KalkulationAktiv As Boolean
    Private m_DokumenteAktiv As Boolean
    Private m_AnzahlNotizen As Integer
    Private m_AnzahlKontakte As Integer
    Private m_AnzahlHyperlinks As Integer
    Private m_AnzahlStatistik As Integer
    Private m_AnzahlKalkGruppen As Integer
    ''' <summary>
    ''' -1 marks the document count as not loaded. Every other field starts at False or 0 until
    ''' Nachlesen.
    ''' </summary>
    Private m_AnzahlDokumente As Integer = -1
End Class
