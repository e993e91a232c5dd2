' Holds the access data for an online supplier service and runs every service call through SQL
' Server stored procedures, not through direct HTTP from the client. Artikel_WebService reads
' credentials and firm data from table Händler_DATANORMOnline, always restricted to rows of the
' current user or global rows (Evrovan_Benutzer=-1), and fills selection combo boxes from the same
' query. The nested ArtikelDeepLink asks a procedure for a base URL, appends the shared
' credentials and an article number, and opens it. The nested DatanormOnline runs firm list,
' password test, file list, upload and asynchronous download procedures, each reading the
' credentials from the Artikel_WebService instance it was given, so that instance must be loaded
' first (ZugangsDatenLesen or the ID constructor). With Option Compare Text, = on strings ignores
' case, which also affects the firm-number match in Get_FirmenInfosFromListe.
Option Compare Text

Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen.UtilInt
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Daten
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Forms
Imports System.Data.SqlClient
Imports System.Web
Imports Quatero.Controls

Imports Quatero.Artikel.Daten.Datanorm
Imports Quatero.Artikel.Utilities
Imports Quatero.Artikel.Utilities.Artikel_GlobalVar
Imports System.Text


Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben

Public Class Artikel_WebService
    ''' <summary>
    ''' Written into the Warenkorb column by OnlineFirmaBeiHändlerAnlegen; the constructor starts it
    ''' as False.
    ''' </summary>
    Public Property WarenkorbVorhanden As Boolean
    Public Property Evrovan_ServerNr As Long
    Public Property Evrovan_BenutzerName As String
    ''' <summary>
    ''' Sent with each DatanormOnline procedure and the deep link; the constructor passes 9999 as
    ''' the NZ fallback.
    ''' </summary>
    Public Property Evrovan_KdNr As Long
    Public Property Evrovan_Passwort As String
    ''' <summary>
    ''' The three SHKConnect values come from either the plain or the _IDS columns of the same row,
    ''' depending on the flag given to ZugangsDatenLesen.
    ''' </summary>
    Public Property SHKConnect_KdnR As String
    Public Property SHKConnect_BenutzerName As String
    Public Property SHKConnect_Passwort As String
    Public Property FirmenNummer As Long
    ''' <summary>
    ''' FirmenName through Land are only read by OnlineFirmaBeiHändlerAnlegen to compose the stored
    ''' firm description.
    ''' </summary>
    Public Property FirmenName As String
    Public Property Strasse As String
    Public Property PLZ As String
    Public Property Ort As String
    Public Property Land As String
    ''' <summary>
    ''' Narrows the ID lookups in GetDeepLink_ID and Get_ID_IDS and is stored on insert; the
    ''' constructor sets it to an empty string.
    ''' </summary>
    Public Property HKZ As String
    Public Property OnlineTyp As Datanorm.OnlineZungangsArt
    Public Property DateiTyp As Integer = 0


    ''' <summary>
    ''' The row is fetched through GetZugangsDaten, so the current-user filter applies on top of the
    ''' ID: a row owned by another user yields no rows. Only the first row is used, and FirmenNummer
    ''' is taken from it whichever credential set is chosen.
    ''' </summary>
    Public Sub ZugangsDatenLesen(ID As Long, Optional IDS As Boolean = False)
        Dim Dtb As DataTable = GetZugangsDaten("ID=" & ID)

        ' With no matching row nothing is assigned, so earlier values (constructor defaults or a
        ' previous load) stay in place.
        If Dtb.Rows.Count > 0 Then

            If IDS Then
                SHKConnect_KdnR = Dtb.Rows(0)("KundenNummer_IDS")
                SHKConnect_BenutzerName = Dtb.Rows(0)("Benutzer_IDS")
                SHKConnect_Passwort = Dtb.Rows(0)("Passwort_IDS")
            Else
                SHKConnect_KdnR = Dtb.Rows(0)("KundenNummer")
                SHKConnect_BenutzerName = Dtb.Rows(0)("Benutzer")
                SHKConnect_Passwort = Dtb.Rows(0)("Passwort")
            End If

            FirmenNummer = Dtb.Rows(0)("FirmenNummer")
        End If

    End Sub

    ''' <summary>
    ''' Fills the multi-column combo with firms whose chosen credential set is complete; the four
    ''' column titles match the column count 4, and the width string hides the last two (HKZ and ID)
    ''' with width 0, keeping ID last as the note requires.
    ''' </summary>
    Public Sub ArtikelDeepFirmenComboSetzen(ByRef cbo As EvrovanMCComboBox, Optional ByVal FürIDS As Boolean = False)
        '    //strSelect indiv zusammen-
        '    //bauen.
        '    //Mehrspaltige Combo-
        '    //Box liest SQL-String
        '    //und Spaltentitel
        '    //selbst aus den im ZK
        '    //vorgefertigten
        '    //strings (kommaseparasicher
        '    //String sowie
        '    //kommaseparasicherstring_array
        '    //Hinweis: pk-Spalte(n)
        '    //immer zuletzt angeben!

        Dim prvstrSpalten() As String = {"FirmenBez", "Firmennummer", _
                                               "HKZ", "ID"}
        If Not FürIDS Then

            ' Plain credential set: the combo query asks for the four display columns and the
            ' first visible column gets width 100.
            cbo.MehrspaltigeComboBoxSetzen(GetZugangsDatenSqlString("Benutzer<>'' AND Passwort<>'' AND Kundennummer<>''", True), _
               4, _
                prvstrSpalten, _
                "100;50;0;0", _
                False)

        Else

            ' IDS credential set: same shape, filtered on the _IDS columns, with a wider first
            ' column of 300.
            cbo.MehrspaltigeComboBoxSetzen(GetZugangsDatenSqlString_IDS("Benutzer_IDS<>'' AND Passwort_IDS<>'' AND Kundennummer_IDS<>''", True), _
                4, _
                prvstrSpalten, _
                "300;50;0;0", _
                False)

        End If

    End Sub

    ''' <summary>
    ''' The caller's restriction is placed directly before " AND (...)", so it must be a complete
    ''' boolean expression. Example with UserID 7 and restriction "ID=12": SELECT * FROM
    ''' Händler_DATANORMOnline WHERE ID=12 AND (Evrovan_Benutzer=-1 OR Evrovan_Benutzer=7).
    ''' </summary>
    Private Function GetZugangsDatenSqlString(Optional ByVal SQLEingrenzung As String = "Benutzer<>'' AND Passwort<>'' AND Kundennummer<>''", Optional ByVal fürCombobox As Boolean = False) As String
        'Suchbegriffe : AlleBenutzer / Datanorm Zugang SHK-Connect Benutzer_ID Evrovan_Benutzer

        '        //Es werden alle für den angemeldeten Benutzer
        '        //relevante Firmen (inkl. der Firmen, die für
        '       // alle Benutzer im SHKA-VZ frei gegeben sind)
        '        //gesucht.
        '        //Globale Firmen (für alle Benutzer) sind durch
        '        //Evrovan_Benutzer=-1 gekennzeichnet.

        Dim UserID As Integer = Quatero.Basis.ZugriffRecht.GetCurrentUserID()
        ' The full row is needed by ZugangsDatenLesen, which reads both the plain and the _IDS
        ' credential columns.
        If Not fürCombobox Then
            Return "SELECT * FROM Händler_DATANORMOnline WHERE " & SQLEingrenzung & " AND (Evrovan_Benutzer=-1 OR Evrovan_Benutzer=" & UserID & ")"
        Else
            ' Only the four columns shown by the combo are selected here.
            Return "SELECT FirmenNummer,FirmenBez,Hkz,ID FROM Händler_DATANORMOnline WHERE " & SQLEingrenzung & " AND (Evrovan_Benutzer=-1 OR Evrovan_Benutzer=" & UserID & ")"
        End If
    End Function

    ''' <summary>
    ''' Returns the ID of the row for the current HKZ among user or global rows with a complete
    ''' plain credential set; the Long from DLookUp is narrowed to Integer on return.
    ''' </summary>
    Public Function GetDeepLink_ID(Optional ByVal SQLEingrenzung As String = "Benutzer<>'' AND Passwort<>'' AND Kundennummer<>''", Optional ByVal fürCombobox As Boolean = False) As Integer
        'Suchbegriffe : AlleBenutzer / Datanorm Zugang SHK-Connect Benutzer_ID Evrovan_Benutzer
        Dim UserID As Integer = Quatero.Basis.ZugriffRecht.GetCurrentUserID()

        ' Replace doubles each apostrophe so the HKZ value stays inside its quoted literal, e.g.
        ' O'K becomes 'O''K'.
        Dim Id As Long = SqlConnector.DLookUp("ID", "Händler_DATANORMOnline", SQLEingrenzung & " AND (Evrovan_Benutzer=-1 OR Evrovan_Benutzer=" & UserID & ") AND HKZ='" & Replace(HKZ, "'", "''") & "'")

        Return Id
    End Function

    ''' <summary>
    ''' Same query shape as GetZugangsDatenSqlString; only the default restriction differs, testing
    ''' the _IDS credential columns.
    ''' </summary>
    Private Function GetZugangsDatenSqlString_IDS(Optional ByVal SQLEingrenzung As String = "Benutzer_IDS<>'' AND Passwort_IDS<>'' AND Kundennummer_IDS<>''", Optional ByVal fürCombobox As Boolean = False) As String
        'Suchbegriffe : AlleBenutzer / Datanorm Zugang SHK-Connect Benutzer_ID Evrovan_Benutzer

        '        Es werden alle für den angemeldeten Benutzer
        '        relevante Firmen (inkl. der Firmen, die für
        '        alle Benutzer im SHKA-VZ frei gegeben sind)
        '        gesucht.
        '        Globale Firmen (für alle Benutzer) sind durch
        '        Evrovan_Benutzer=-1 gekennzeichnet.

        Dim UserID As Integer = Quatero.Basis.ZugriffRecht.GetCurrentUserID()


        If Not fürCombobox Then
            Return "SELECT * FROM Händler_DATANORMOnline WHERE " & SQLEingrenzung & " AND (Evrovan_Benutzer=-1 OR Evrovan_Benutzer=" & UserID & ")"
        Else
            Return "SELECT FirmenNummer,FirmenBez,Hkz,ID FROM Händler_DATANORMOnline WHERE " & SQLEingrenzung & " AND (Evrovan_Benutzer=-1 OR Evrovan_Benutzer=" & UserID & ")"
        End If
    End Function

    ''' <summary>
    ''' Same lookup as GetDeepLink_ID, but the default restriction requires a complete _IDS
    ''' credential set.
    ''' </summary>
    Public Function Get_ID_IDS(Optional ByVal SQLEingrenzung As String = "Benutzer_IDS<>'' AND Passwort_IDS<>'' AND Kundennummer_IDS<>''") As Integer
        'Suchbegriffe : AlleBenutzer / Datanorm Zugang SHK-Connect Benutzer_ID Evrovan_Benutzer
        Dim UserID As Integer = Quatero.Basis.ZugriffRecht.GetCurrentUserID()

        Dim Id As Long = SqlConnector.DLookUp("ID", "Händler_DATANORMOnline", SQLEingrenzung & " AND (Evrovan_Benutzer=-1 OR Evrovan_Benutzer=" & UserID & ") AND HKZ='" & Replace(HKZ, "'", "''") & "'")

        Return Id
    End Function

    ''' <summary>
    ''' Runs the full-row query from GetZugangsDatenSqlString; the new DataTable is replaced by the
    ''' result of GetData.
    ''' </summary>
    Public Function GetZugangsDaten(Optional ByVal SQLEingrenzung As String = "") As System.Data.DataTable
        Dim Dtb As New DataTable
        Dtb = SqlConnector.GetData(GetZugangsDatenSqlString(SQLEingrenzung))

        Return Dtb

    End Function


    ''' <summary>
    ''' Me.New() must come first: it resets FirmenNummer to 0 and sets defaults, which
    ''' ZugangsDatenLesen then overwrites; in the reverse order the loaded firm number would be
    ''' lost.
    ''' </summary>
    Public Sub New(ByVal Id As Long, ByVal IDS As Boolean)
        Me.New()
        Call ZugangsDatenLesen(Id, IDS)
    End Sub

    ''' <summary>
    ''' Sets defaults: server number from the web service configuration, customer number from the
    ''' access rights module, and empty or zero values elsewhere.
    ''' </summary>
    Public Sub New()
        Dim clsReg As New RegistryStr

        HKZ = ""
        Evrovan_ServerNr = UtilString.NZ(WebserviceConfig.ServerNr_DatanormSHKConnect)
        Evrovan_KdNr = UtilInt.NZ(ZugriffRecht.GetEvrovanKundenNummer(), 9999)
        Evrovan_BenutzerName = ""
        Evrovan_Passwort = ""
        FirmenNummer = 0
        WarenkorbVorhanden = False

    End Sub

    ''' <summary>
    ''' Opens a supplier article page in the default browser, built from the credentials of the
    ''' Artikel_WebService it was created with.
    ''' </summary>
    Public Class ArtikelDeepLink

        ''' <summary>
        ''' Sent URL-encoded as the Zertifikat query parameter of every deep link.
        ''' </summary>
        Const EvrovanZertifikat As String = "YOUR_CERTIFICATE"
        Private m_clsWebService As Artikel_WebService
        ''' <summary>
        ''' Taken from the IDS basket server setting, not from the outer Evrovan_ServerNr, and
        ''' passed to EvrovanService_MakeUrl.
        ''' </summary>
        Private m_WebServiceServerNr As Integer
        Public Property BestellNummer As String

        ''' <summary>
        ''' Returns silently when user name or password is empty; the customer number is not
        ''' checked. BestellNummer should be set before calling, since it becomes the ArtikelNummer
        ''' parameter.
        ''' </summary>
        Public Sub EvrovanService_ArtikelDeepLink()

            If UtilString.IsStringLeer(m_clsWebService.SHKConnect_BenutzerName) Or UtilString.IsStringLeer(m_clsWebService.SHKConnect_Passwort) Then
                Exit Sub
            End If

            Dim URL As String = MakeUrl_ArtikelDeepLink()
            ' Passing a URL to Process.Start hands it to the shell, which opens it with the
            ' registered browser.
            Process.Start(URL)

        End Sub

        ''' <summary>
        ''' UTF-8 form encoding: a space becomes + and an umlaut becomes its UTF-8 bytes, e.g.
        ''' Müller becomes M%c3%bcller.
        ''' </summary>
        Private Function EvrovanURLEncode(ByVal StringToEncode As String) As String

            Return System.Web.HttpUtility.UrlEncode(StringToEncode, System.Text.Encoding.UTF8)

        End Function

        ''' <summary>
        ''' The base comes from the stored procedure (type 2), then the query string is appended. It
        ''' starts with ?, so the base must carry no query of its own. The two numeric values are
        ''' appended unencoded; all text values go through EvrovanURLEncode.
        ''' </summary>
        Private Function MakeUrl_ArtikelDeepLink()

            Dim Url As String = ""

            EvrovanService_MakeUrl_StoredProc(2, Url)

            Url = Url & "?Evrovan_KdNr=" & m_clsWebService.Evrovan_KdNr
            Url = Url & "&FirmenNr=" & m_clsWebService.FirmenNummer
            Url = Url & "&SHKConnect_KdNr=" & EvrovanURLEncode(m_clsWebService.SHKConnect_KdnR)
            Url = Url & "&SHKConnect_Benutzername=" & EvrovanURLEncode(m_clsWebService.SHKConnect_BenutzerName)
            Url = Url & "&SHKConnect_Passwort=" & EvrovanURLEncode(m_clsWebService.SHKConnect_Passwort)
            Url = Url & "&ArtikelNummer=" & EvrovanURLEncode(BestellNummer)
            Url = Url & "&Zertifikat=" & EvrovanURLEncode(EvrovanZertifikat)

            Return Url
        End Function

        ''' <summary>
        ''' Asks the procedure for a URL by server number and type. In this overload of Add the
        ''' fourth argument is a source column name, not a value; because the direction is Output,
        ''' only the value returned by the procedure is read back.
        ''' </summary>
        Private Sub EvrovanService_MakeUrl_StoredProc(ByVal Typ As Integer, ByRef URL As String)

            Dim SQLCmd As New SqlCommand

            SQLCmd.Connection = SqlConnector.GetSqlCon

            SQLCmd.CommandType = System.Data.CommandType.StoredProcedure
            SQLCmd.CommandText = "EvrovanService_MakeUrl"

            SQLCmd.Parameters.AddWithValue("@Evrovan_ServerNr", m_WebServiceServerNr)
            SQLCmd.Parameters.AddWithValue("@Typ", Typ)
            ' The 8000 size limits how long the returned URL can be.
            SQLCmd.Parameters.Add("@URL", SqlDbType.VarChar, 8000, URL)
            SQLCmd.Parameters("@URL").Direction = ParameterDirection.Output
            SQLCmd.ExecuteNonQuery()

            ' NZ turns a DBNull result into a string, so the caller always gets a value to append
            ' to.
            URL = UtilString.NZ(SQLCmd.Parameters("@URL").Value)

        End Sub

        ''' <summary>
        ''' Keeps a reference to the shared instance, so credential changes made there after
        ''' construction are visible to later calls.
        ''' </summary>
        Public Sub New(ByVal clsWebService As Artikel_WebService)
            m_clsWebService = clsWebService
            m_WebServiceServerNr = WebserviceConfig.ServerNr_IDSWarenkorb
        End Sub

    End Class

    Public Class DatanormOnline

        Private m_objAsyncQrySuche As evrovanAsyncCommand
        ''' <summary>
        ''' Set True when a download is started and False in the completion callback.
        ''' </summary>
        Private m_blnDownloadLäuft As Boolean

        ''' <summary>
        ''' The m_Datei_ values are forwarded unchanged as parameters of EvrovanService_Download.
        ''' </summary>
        Private m_Datei_Authentifizierung As String
        Private m_Datei_Benutzer As String
        Private m_Datei_Passwort As String
        Private m_Datei_Cookie As String
        Private m_Datei_Name As String
        Private m_Datei_URL As String

        Private m_DownloadDir As String
        Private m_DownloadDirVomClientAus As String

        Private m_rc As Long
        Private m_FehlerTxt As String

        Private m_clsWebService As Artikel_WebService

        Public Property SourceDatei As String
        Public Property TargetDatei As String

        ''' <summary>
        ''' Created on first display and reused for later downloads.
        ''' </summary>
        Private m_frmWarte As WarteFenster
        ''' <summary>
        ''' Stored by StarteDownLoad and called from the completion callback when rc is 0.
        ''' </summary>
        Private m_del_VerarbeitungStart As del_VerarbeitungNachDownload


        Public Property DownloadDir As String
            Get
                Return m_DownloadDir
            End Get
            Set(value As String)
                m_DownloadDir = value
            End Set
        End Property

        ''' <summary>
        ''' The getter adds the trailing backslash on read, because the setter stores the value as
        ''' given.
        ''' </summary>
        Public Property DownloadDirVomClientAus As String
            Get
                Return UtilString.MakeDirNameWithBackSlash(m_DownloadDirVomClientAus)
            End Get
            Set(value As String)
                m_DownloadDirVomClientAus = value
            End Set
        End Property


        Public WriteOnly Property Datei_Benutzer As String
            Set(ByVal value As String)
                m_Datei_Benutzer = value
            End Set
        End Property

        Public WriteOnly Property Datei_Passwort As String
            Set(ByVal value As String)
                m_Datei_Passwort = value
            End Set
        End Property

        Public WriteOnly Property Datei_Authentifizierung As String
            Set(ByVal value As String)
                m_Datei_Authentifizierung = value
            End Set
        End Property

        Public WriteOnly Property Datei_Cookie As String
            Set(ByVal value As String)
                m_Datei_Cookie = value
            End Set
        End Property

        Public WriteOnly Property Datei_Name As String
            Set(ByVal value As String)
                m_Datei_Name = value
            End Set
        End Property

        Public Property Datei_URL As String
            Get
                Return m_Datei_URL
            End Get
            Set(ByVal value As String)
                m_Datei_URL = value
            End Set
        End Property

        ''' <summary>
        ''' Result code of the most recent procedure call; 0 means success.
        ''' </summary>
        Public ReadOnly Property rc As Long
            Get
                Return m_rc
            End Get
        End Property

        Public ReadOnly Property FehlerTxt As String
            Get
                Return m_FehlerTxt
            End Get
        End Property

        ''' <summary>
        ''' Searches Firmenliste for a case-insensitive match on UnternehmensID and fills the ByRef
        ''' values from the first hit; when nothing matches they keep their incoming values. The
        ''' Boolean found flag is converted to the String return type.
        ''' </summary>
        Public Function Get_FirmenInfosFromListe(ByVal FürFirmennummer As String, ByRef Firmenname As String, ByRef WarenkorbVorhanden As Boolean) As String
            Dim FirmenDtb As System.Data.DataTable
            Dim DtbRow As System.Data.DataRow
            Dim erfolgreich As Boolean

            erfolgreich = False

            FirmenDtb = Firmenliste()
            For Each DtbRow In FirmenDtb.Rows


                If DtbRow("UnternehmensID") = FürFirmennummer Then

                    Firmenname = UtilString.NZ(DtbRow("Name"))
                    ' The column value passes through NZ as text and is then converted to Boolean
                    ' on assignment.
                    WarenkorbVorhanden = UtilString.NZ(DtbRow("WarenKorb"))
                    erfolgreich = True
                    Exit For
                End If
            Next

            Return erfolgreich

        End Function
        Public Function Firmenliste() As System.Data.DataTable
            Dim SQLCmd As New SqlCommand
            Dim FirmenDtb As New DataTable

            ' AddWithValue takes the parameter size from the value's length, so padding to 120
            ' spaces lets the procedure return up to 120 characters of error text.
            m_FehlerTxt = Space(120)

            SQLCmd.Connection = SqlConnector.GetSqlCon

            SQLCmd.CommandTimeout = 180
            SQLCmd.CommandType = System.Data.CommandType.StoredProcedure
            SQLCmd.CommandText = "EvrovanService_FirmenListe"
            SQLCmd.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsWebService.Evrovan_ServerNr)
            SQLCmd.Parameters.AddWithValue("@Evrovan_Kdnr", m_clsWebService.Evrovan_KdNr)
            ' The previous m_rc is sent as the input half of the InputOutput parameter.
            SQLCmd.Parameters.AddWithValue("@rc", m_rc)
            SQLCmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
            SQLCmd.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
            SQLCmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput

            ' The output parameters are read only after GetData has returned its rows.
            FirmenDtb = SqlConnector.GetData(SQLCmd)

            m_rc = UtilInt.NZ(SQLCmd.Parameters("@rc").Value)
            m_FehlerTxt = UtilString.NZ(SQLCmd.Parameters("@FehlerTxt").Value)

            ' On a nonzero rc the table is discarded and Nothing is returned, so callers must test
            ' for Nothing.
            If m_rc = 0 Then

            Else
                EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.ButtonOKOnly, "Fehler bei der Verbindung")
                FirmenDtb = Nothing

            End If

            Return FirmenDtb

        End Function

        ''' <summary>
        ''' Returns True only when the procedure reports rc 0; any exception is shown with its full
        ''' text and yields False.
        ''' </summary>
        Public Function ZugangTesten() As Boolean

            Try

                Dim SQLCmd As New SqlCommand

                m_FehlerTxt = Space(120)
                SQLCmd.Connection = SqlConnector.GetSqlCon

                SQLCmd.CommandTimeout = 180
                SQLCmd.CommandType = System.Data.CommandType.StoredProcedure
                SQLCmd.CommandText = "EvrovanService_PassWordTest"
                SQLCmd.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsWebService.Evrovan_ServerNr)
                SQLCmd.Parameters.AddWithValue("@Evrovan_Kdnr", m_clsWebService.Evrovan_KdNr)
                SQLCmd.Parameters.AddWithValue("@Typ", m_clsWebService.OnlineTyp)
                SQLCmd.Parameters.AddWithValue("@FirmenNr", m_clsWebService.FirmenNummer)
                SQLCmd.Parameters.AddWithValue("@SHKConnect_KdNr", m_clsWebService.SHKConnect_KdnR)
                SQLCmd.Parameters.AddWithValue("@SHKConnect_Benutzername", m_clsWebService.SHKConnect_BenutzerName)
                SQLCmd.Parameters.AddWithValue("@SHKConnect_Passwort", m_clsWebService.SHKConnect_Passwort)
                SQLCmd.Parameters.AddWithValue("@rc", m_rc)
                SQLCmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
                SQLCmd.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
                SQLCmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput

                SQLCmd.ExecuteNonQuery()

                m_rc = UtilInt.NZ(SQLCmd.Parameters("@rc").Value)
                m_FehlerTxt = UtilString.NZ(SQLCmd.Parameters("@FehlerTxt").Value)

                If m_rc = 0 Then
                    Return True
                Else
                    EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.ButtonOKOnly, "Fehler bei der Verbindung")
                    Return False

                End If

            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Uses a 600-second timeout, longer than the other calls. Any exception is reported as a
        ''' failed login and returns Nothing, as does a nonzero rc.
        ''' </summary>
        Public Function Dateienliste() As System.Data.DataTable

            Try

                Dim SQLCmd As New SqlCommand
                Dim DateienDtb As New DataTable

                m_FehlerTxt = Space(120)
                SQLCmd.Connection = SqlConnector.GetSqlCon

                SQLCmd.CommandTimeout = 600
                SQLCmd.CommandType = System.Data.CommandType.StoredProcedure
                SQLCmd.CommandText = "EvrovanService_DateiListe"
                SQLCmd.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsWebService.Evrovan_ServerNr)
                SQLCmd.Parameters.AddWithValue("@Evrovan_Kdnr", m_clsWebService.Evrovan_KdNr)
                SQLCmd.Parameters.AddWithValue("@FirmenNr", m_clsWebService.FirmenNummer)
                SQLCmd.Parameters.AddWithValue("@SHKConnect_KdNr", m_clsWebService.SHKConnect_KdnR)
                SQLCmd.Parameters.AddWithValue("@SHKConnect_Benutzername", m_clsWebService.SHKConnect_BenutzerName)
                SQLCmd.Parameters.AddWithValue("@SHKConnect_Passwort", m_clsWebService.SHKConnect_Passwort)
                SQLCmd.Parameters.AddWithValue("@DateiTyp", m_clsWebService.DateiTyp)
                SQLCmd.Parameters.AddWithValue("@rc", m_rc)
                SQLCmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
                SQLCmd.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
                SQLCmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput

                DateienDtb = SqlConnector.GetData(SQLCmd)

                m_rc = UtilInt.NZ(SQLCmd.Parameters("@rc").Value)
                m_FehlerTxt = UtilString.NZ(SQLCmd.Parameters("@FehlerTxt").Value)

                If m_rc = 0 Then

                Else
                    EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.ButtonOKOnly, "Fehler bei der Verbindung")
                    DateienDtb = Nothing

                End If


                Return DateienDtb

            Catch ex As Exception
                EvrovanMsgBox.Show("Login fehlgeschlagen", EvrovanMsgBoxStyle.ButtonOKOnly, "Fehler bei der Verbindung")
                Return Nothing

            End Try

        End Function

        ''' <summary>
        ''' Starts as True and turns False only on a nonzero rc; exceptions are not caught here and
        ''' reach the caller.
        ''' </summary>
        Public Function DateiUpload() As Boolean

            Dim SQLCmd As New SqlCommand
            m_FehlerTxt = Space(120)
            DateiUpload = True

            SQLCmd.Connection = SqlConnector.GetSqlCon

            SQLCmd.CommandTimeout = 180
            SQLCmd.CommandType = System.Data.CommandType.StoredProcedure
            SQLCmd.CommandText = "EvrovanService_Upload"

            SQLCmd.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsWebService.Evrovan_ServerNr)
            SQLCmd.Parameters.AddWithValue("@Evrovan_Kdnr", m_clsWebService.Evrovan_KdNr)
            SQLCmd.Parameters.AddWithValue("@FirmenNr", m_clsWebService.FirmenNummer)
            SQLCmd.Parameters.AddWithValue("@DateiTyp", m_clsWebService.DateiTyp)
            SQLCmd.Parameters.AddWithValue("@Dateiname", m_Datei_Name)
            SQLCmd.Parameters.AddWithValue("@SHKConnect_KdNr", m_clsWebService.SHKConnect_KdnR)
            SQLCmd.Parameters.AddWithValue("@SHKConnect_Benutzername", m_clsWebService.SHKConnect_BenutzerName)
            SQLCmd.Parameters.AddWithValue("@SHKConnect_Passwort", m_clsWebService.SHKConnect_Passwort)
            SQLCmd.Parameters.AddWithValue("@rc", m_rc)
            SQLCmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
            SQLCmd.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
            SQLCmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput

            SQLCmd.ExecuteNonQuery()

            m_rc = UtilInt.NZ(SQLCmd.Parameters("@rc").Value)
            m_FehlerTxt = UtilString.NZ(SQLCmd.Parameters("@FehlerTxt").Value)

            If m_rc = 0 Then
            Else
                EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.ButtonOKOnly, "Fehler bei der Verbindung")
                DateiUpload = False
            End If

        End Function


        ''' <summary>
        ''' Receives this instance plus the source and target file names once a download has
        ''' finished with rc 0.
        ''' </summary>
        Public Delegate Sub del_VerarbeitungNachDownload(ByVal clsWebDataOnline As DatanormOnline, ByVal SourceDatei As String, ByVal TargetDatei As String)

        ''' <summary>
        ''' Completion callback for BeginExecuteNonQuery; it runs on a worker thread, so the
        ''' continuation delegate also runs there and must marshal any UI work itself. The command
        ''' comes back through AsyncState, which is how its output parameters are read.
        ''' </summary>
        Private Sub DatanormDownload_HandleCallback(ByVal result As IAsyncResult)
            Try

                Dim SQLCmd As SqlCommand = CType(result.AsyncState, SqlCommand)

                ' EndExecuteNonQuery completes the call and raises any error from the procedure,
                ' which the Catch below shows.
                SQLCmd.EndExecuteNonQuery(result)

                ' The wait window is stopped before rc is checked, so it closes on failure as
                ' well.
                Call DateienWarteAnzSetzen(False, 0)

                m_blnDownloadLäuft = False

                m_rc = UtilInt.NZ(SQLCmd.Parameters("@rc").Value)
                m_FehlerTxt = UtilString.NZ(SQLCmd.Parameters("@FehlerTxt").Value)

                If m_rc <> 0 Then
                    EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.ButtonOKOnly, "Fehler bei der Verbindung")
                Else
                    ' SourceDatei and TargetDatei are the public properties, which the caller must
                    ' set before starting the download.
                    Call m_del_VerarbeitungStart(Me, SourceDatei, TargetDatei)
                End If

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        End Sub

        ''' <summary>
        ''' Needed for Control.Invoke, which marshals StopSetzen onto the window's UI thread from
        ''' the callback thread.
        ''' </summary>
        Private Delegate Sub del_FormWarteClose()
        Private Delegate Sub del_FormWarteStopSetzen()

        ''' <summary>
        ''' True creates the window if needed, sets the file name and size and shows it; False only
        ''' signals stop. All exceptions are swallowed so display problems cannot break the download
        ''' flow.
        ''' </summary>
        Private Sub DateienWarteAnzSetzen(ByVal WarteFensterAnzeigen As Boolean, ByVal DateiGroesse As Long)

            Try

                If Not WarteFensterAnzeigen Then
                    If Not m_frmWarte Is Nothing Then
                        m_frmWarte.Invoke(New del_FormWarteStopSetzen(AddressOf m_frmWarte.StopSetzen))
                    End If

                Else

                    If m_frmWarte Is Nothing Then
                        m_frmWarte = New WarteFenster
                    End If

                    m_frmWarte.DateiName = SourceDatei
                    m_frmWarte.DateiGrösse = DateiGroesse
                    m_frmWarte.Show()

                End If

            Catch ex As Exception

            End Try


        End Sub

        ''' <summary>
        ''' Synchronous variant of the download call that sends only the directory and file name
        ''' fields together with rc and FehlerTxt; returns False on a nonzero rc.
        ''' </summary>
        Public Function EvrovanService_Download_Test(ByVal Directory As String, ByVal Dateiname As String) As Boolean

            Dim SQLCmd As New SqlCommand
            m_FehlerTxt = Space(500)
            m_blnDownloadLäuft = True
            EvrovanService_Download_Test = True

            SQLCmd.Connection = SqlConnector.GetSqlCon

            SQLCmd.CommandTimeout = 180
            SQLCmd.CommandType = System.Data.CommandType.StoredProcedure
            SQLCmd.CommandText = "EvrovanService_Download"

            SQLCmd.Parameters.AddWithValue("@Directory", m_DownloadDir)
            SQLCmd.Parameters.AddWithValue("@Dateiname", m_Datei_Name)
            SQLCmd.Parameters.AddWithValue("@rc", m_rc)
            SQLCmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
            SQLCmd.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
            SQLCmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput

            SQLCmd.ExecuteNonQuery()

            m_rc = UtilInt.NZ(SQLCmd.Parameters("@rc").Value)
            m_FehlerTxt = UtilString.NZ(SQLCmd.Parameters("@FehlerTxt").Value)

            If m_rc <> 0 Then
                EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.ButtonOKOnly, "Fehler beim Schreiben vom SQL-Server auf Server-Lausfwerk")
                EvrovanService_Download_Test = False
            Else

            End If

        End Function

        ''' <summary>
        ''' The delegate is stored before the asynchronous call starts, because the callback may
        ''' finish quickly and needs it. DateiDownload either returns True or throws, so the wait
        ''' window is shown whenever the start succeeds; an exception is shown and returns False.
        ''' </summary>
        Public Function StarteDownLoad(ByVal del_VerarbeitungStart As del_VerarbeitungNachDownload, ByVal DateiGroesse As Long) As Boolean
            Dim cbDatanormDownload_HandleCallback As AsyncCallback

            Try
                cbDatanormDownload_HandleCallback = AddressOf DatanormDownload_HandleCallback

                m_del_VerarbeitungStart = del_VerarbeitungStart

                If DateiDownload(cbDatanormDownload_HandleCallback) Then
                    DateienWarteAnzSetzen(True, DateiGroesse)
                End If

                Return True

            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Prepares the download procedure with every m_Datei_ field and starts it asynchronously,
        ''' returning before the transfer ends. The command is passed as state so the callback can
        ''' read its output parameters; a 500-space FehlerTxt allows longer error text.
        ''' </summary>
        Private Function DateiDownload(ByVal callback As AsyncCallback) As Boolean

            Try
                DateiDownload = True

                Dim SQLCmd As New SqlCommand
                m_FehlerTxt = Space(500)
                m_blnDownloadLäuft = True
                DateiDownload = True

                SQLCmd.Connection = SqlConnector.GetSqlCon

                SQLCmd.CommandTimeout = 180
                SQLCmd.CommandType = System.Data.CommandType.StoredProcedure
                SQLCmd.CommandText = "EvrovanService_Download"

                SQLCmd.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsWebService.Evrovan_ServerNr)
                SQLCmd.Parameters.AddWithValue("@Directory", m_DownloadDir)
                SQLCmd.Parameters.AddWithValue("@Dateiname", m_Datei_Name)
                SQLCmd.Parameters.AddWithValue("@URL", m_Datei_URL)
                SQLCmd.Parameters.AddWithValue("@Authentifizierung", m_Datei_Authentifizierung)
                SQLCmd.Parameters.AddWithValue("@Username", m_Datei_Benutzer)
                SQLCmd.Parameters.AddWithValue("@Password", m_Datei_Passwort)
                SQLCmd.Parameters.AddWithValue("@Cookie", m_Datei_Cookie)
                SQLCmd.Parameters.AddWithValue("@rc", m_rc)
                SQLCmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
                SQLCmd.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
                SQLCmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput

                SQLCmd.BeginExecuteNonQuery(callback, SQLCmd)

            Catch ex As Exception
                DateiDownload = False
                Throw ex
            End Try

        End Function

        ''' <summary>
        ''' Inserts a global firm row (Evrovan_Benutzer -1) that every user's queries can see; no
        ''' credential columns are written. Empty address parts are skipped: Muster GmbH, Hauptstr.
        ''' 1, 12345, Musterstadt, DE gives Muster GmbH, Hauptstr. 1, 12345 Musterstadt, DE; without
        ''' a PLZ it gives Muster GmbH, Hauptstr. 1 Musterstadt, DE.
        ''' </summary>
        Public Sub OnlineFirmaBeiHändlerAnlegen()
            Dim Firmenname As String

            Firmenname = m_clsWebService.FirmenName

            If Not UtilString.IsStringLeer(m_clsWebService.Strasse) Then Firmenname = Firmenname & ", " & m_clsWebService.Strasse
            If Not UtilString.IsStringLeer(m_clsWebService.PLZ) Then Firmenname = Firmenname & ", " & m_clsWebService.PLZ
            ' Ort follows PLZ with a space instead of a comma, so a postal code and town read as
            ' one part.
            If Not UtilString.IsStringLeer(m_clsWebService.Ort) Then Firmenname = Firmenname & " " & m_clsWebService.Ort
            If Not UtilString.IsStringLeer(m_clsWebService.Land) Then Firmenname = Firmenname & ", " & m_clsWebService.Land

            Dim SqlInsert As New SqlShortInsert("Händler_DatanormOnline")

            SqlInsert.AddFeldWithValue("Evrovan_Benutzer", -1)
            SqlInsert.AddFeldWithValue("HKZ", m_clsWebService.HKZ)
            SqlInsert.AddFeldWithValue("Firmennummer", m_clsWebService.FirmenNummer)
            SqlInsert.AddFeldWithValue("FirmenBez", Firmenname)
            SqlInsert.AddFeldWithValue("Warenkorb", m_clsWebService.WarenkorbVorhanden)
            SqlInsert.Execute()
        End Sub

        ''' <summary>
        ''' Both download paths come from the global defaults and are stored with a trailing
        ''' backslash.
        ''' </summary>
        Public Sub New(ByVal clsWebService As Artikel_WebService)
            m_blnDownloadLäuft = False

            m_clsWebService = clsWebService
            m_rc = 0
            m_FehlerTxt = ""

            m_DownloadDir = UtilString.MakeDirNameWithBackSlash(VorgabenVerwalten.globalVorgaben.Datanorm_PfadServer)
            m_DownloadDirVomClientAus = UtilString.MakeDirNameWithBackSlash(VorgabenVerwalten.globalVorgaben.Datanorm_PfadClientServer)
        End Sub

    End Class

End Class
