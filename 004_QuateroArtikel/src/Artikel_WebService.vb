' Keeps the access data for an online article and file service: account and server numbers,
' SHKConnect login data and the company address, either set by the caller or read from table
' Händler_DATANORMOnline. The nested ArtikelDeepLink and DatanormOnline classes each hold a
' reference to one instance of the outer class and read its properties whenever they build a URL
' or a stored-procedure call. DatanormOnline stores the return code and error text of each
' procedure it runs. Its download starts asynchronously and finishes in a callback that closes the
' wait window and runs a caller-supplied delegate. Option Compare Text makes the string
' comparisons with = and <> in this file ignore case.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Data
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Datenbank
Imports System.Web

''' <summary>
''' One instance is the shared state for both nested classes. The parameterless constructor sets the
''' defaults; the ID constructor also loads login data from the table row with that ID.
''' </summary>
Public Class Artikel_WebService

    Public Property WarenkorbVorhanden As Boolean
    Public Property Evrovan_ServerNr As Long
    Public Property Evrovan_BenutzerName As String
    Public Property Evrovan_KdNr As Long
    Public Property Evrovan_Passwort As String
    Public Property SHKConnect_KdnR As String
    Public Property SHKConnect_BenutzerName As String
    Public Property SHKConnect_Passwort As String
    Public Property FirmenNummer As Long
    Public Property FirmenName As String
    Public Property Strasse As String
    Public Property PLZ As String
    Public Property Ort As String
    Public Property Land As String
    Public Property HKZ As String
    Public Property OnlineTyp As DataNorm.OnlineZungangsArt
    Public Property DateiTyp As Integer = 0


    ''' <summary>
    ''' Builds a link to one article from the outer instance's login data plus BestellNummer and
    ''' opens it. The properties are read at call time, so changes to the shared instance after
    ''' construction still take effect.
    ''' </summary>
    Public Class ArtikelDeepLink

        Dim m_clsWebService As Artikel_WebService

        Public Property BestellNummer As String


        ''' <summary>
        ''' Direktlink-Funktion
        ''' </summary>
        Public Sub EvrovanService_ArtikelDeepLink()

            'Bedinungen prüfen
            If IsStringLeer(m_clsWebService.SHKConnect_BenutzerName) Or IsStringLeer(m_clsWebService.SHKConnect_Passwort) Then
                ' Without an SHKConnect user name or password, no URL is built and nothing is
                ' opened, and the caller gets no signal.
                Exit Sub
            End If

            Dim strUrl As String
            'URL erzeugen
            strUrl = MakeUrl_ArtikelDeepLink()

            ' The finished URL, including the encoded SHKConnect login fields, is handed to the
            ' operating system shell, which opens it with the program registered for its scheme.
            Process.Start(strUrl)

        End Sub

        ''' <summary>
        ''' HttpUtility.UrlEncode with UTF-8 percent-encodes reserved characters and turns spaces
        ''' into '+'. For example, "A&amp;B 1" becomes "A%26B+1", so a value cannot break the query
        ''' string apart.
        ''' </summary>
        Private Function EvrovanURLEncode(ByVal StringToEncode As String) As String
            Dim strEncoded As String
            strEncoded = System.Web.HttpUtility.UrlEncode(StringToEncode, System.Text.Encoding.UTF8)
            Return strEncoded
        End Function
        ''' <summary>
        ''' Joins the base URL from the database with six query parameters. The two numeric values
        ''' are appended as they are, and the four strings go through EvrovanURLEncode. With
        ''' Evrovan_KdNr 9999 and FirmenNummer 0, the query begins
        ''' "?Evrovan_KdNr=9999&amp;FirmenNr=0&amp;SHKConnect_KdNr=...".
        ''' </summary>
        Private Function MakeUrl_ArtikelDeepLink()
            Dim strURL As String = ""
            ' The base URL comes from the procedure for the current Evrovan_ServerNr, and Typ 2 is
            ' fixed here for the article link.
            EvrovanService_MakeUrl_StoredProc(2, strURL)
            ' The procedure's URL is used as returned and the query string starts here. An empty
            ' result from the procedure gives a string that begins with '?'.
            strURL = strURL & "?Evrovan_KdNr=" & m_clsWebService.Evrovan_KdNr
            strURL = strURL & "&FirmenNr=" & m_clsWebService.FirmenNummer
            strURL = strURL & "&SHKConnect_KdNr=" & EvrovanURLEncode(m_clsWebService.SHKConnect_KdnR)
            strURL = strURL & "&SHKConnect_Benutzername=" & EvrovanURLEncode(m_clsWebService.SHKConnect_BenutzerName)
            strURL = strURL & "&SHKConnect_Passwort=" & EvrovanURLEncode(m_clsWebService.SHKConnect_Passwort)
            ' BestellNummer is sent as the ArtikelNummer parameter, so it must be set before
            ' EvrovanService_ArtikelDeepLink is called.
            strURL = strURL & "&ArtikelNummer=" & EvrovanURLEncode(BestellNummer)
            Return strURL
        End Function
        ''' <summary>
        ''' Asks procedure EvrovanService_MakeUrl for the base URL that belongs to the current
        ''' Evrovan_ServerNr and the given Typ, and writes it back into the ByRef argument.
        ''' </summary>
        Private Sub EvrovanService_MakeUrl_StoredProc(ByVal Typ As Integer, ByRef URL As String)

            Dim cmd As New SqlCommand

            cmd.Connection = SqlConnector.GetSqlCon
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "EvrovanService_MakeUrl"
            cmd.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsWebService.Evrovan_ServerNr)
            cmd.Parameters.AddWithValue("@Typ", Typ)
            ' In this Add overload the fourth argument is the source column name, not a value. The
            ' parameter gets its content only from the procedure as output, up to 8000 characters.
            cmd.Parameters.Add("@URL", SqlDbType.VarChar, 8000, URL)
            cmd.Parameters("@URL").Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            ' The output value is read back through UtilString.NZ, and whatever was passed in URL
            ' is replaced.
            URL = UtilString.NZ(cmd.Parameters("@URL").Value)

        End Sub

        ''' <summary>
        ''' Stores only the reference; the outer object must exist before the link is built.
        ''' </summary>
        Public Sub New(ByVal clsWebService As Artikel_WebService)
            m_clsWebService = clsWebService
        End Sub

    End Class

    ''' <summary>
    ''' These are calls to the EvrovanService stored procedures. rc and FehlerTxt always hold the
    ''' result of the last call that finished, and that includes the background download callback.
    ''' </summary>
    Public Class DatanormOnline

        ''' <summary>
        ''' Declared here, but no member of this class assigns it or reads it.
        ''' </summary>
        Private m_objAsyncQrySuche As evrovanAsyncCommand
        ''' <summary>
        ''' Set True when DateiDownload starts and False in the callback right after
        ''' EndExecuteNonQuery succeeds.
        ''' </summary>
        Private m_blnDownloadLäuft As Boolean
        ''' <summary>
        ''' This field and the five after it are filled only through the write-only Datei_*
        ''' properties. DateiDownload passes all six to the download procedure, and m_Datei_Name
        ''' also goes to DateiUpload, so callers set them before starting either one.
        ''' </summary>
        Private m_Datei_Authentifizierung As String
        Private m_Datei_Benutzer As String
        Private m_Datei_Passwort As String
        Private m_Datei_Cookie As String
        Private m_Datei_Name As String
        Private m_Datei_URL As String
        Private m_DownloadDir As String
        ''' <summary>
        ''' The constructor fills it from globalVorgaben.Datanorm_PfadClientServer, and the getter
        ''' adds a trailing backslash on every read.
        ''' </summary>
        Private m_DownloadDirVomClientAus As String

        ''' <summary>
        ''' Both fields are sent as in/out parameters on each procedure call and then overwritten
        ''' with the procedure's output. A value of 0 is the only case the methods treat as success.
        ''' </summary>
        Private m_rc As Long
        Private m_FehlerTxt As String

        Private m_clsWebService As Artikel_WebService


        ''' <summary>
        ''' Shown as the file name in the wait window and, together with TargetDatei, handed to the
        ''' post-download delegate.
        ''' </summary>
        Public Property SourceDatei As String
        Public Property TargetDatei As String

        Public Property DownloadDir() As String
            Set(ByVal Value As String)
                ' A value set here is stored unchanged. Only the constructor's default goes
                ' through MakeDirNameWithBackSlash.
                m_DownloadDir = Value
            End Set
            Get
                Return m_DownloadDir
            End Get
        End Property
        Public Property DownloadDirVomClientAus() As String
            Set(ByVal Value As String)
                m_DownloadDirVomClientAus = Value
            End Set
            Get
                ' Because the backslash is added on read, a value set without one still comes back
                ' ending in a backslash.
                Return MakeDirNameWithBackSlash(m_DownloadDirVomClientAus)
            End Get
        End Property

        Public WriteOnly Property Datei_Benutzer As String
            Set(value As String)
                m_Datei_Benutzer = value
            End Set
        End Property
        Public WriteOnly Property Datei_Passwort As String
            Set(value As String)
                m_Datei_Passwort = value
            End Set
        End Property
        Public WriteOnly Property Datei_Authentifizierung As String
            Set(value As String)
                m_Datei_Authentifizierung = value
            End Set
        End Property
        Public WriteOnly Property Datei_Cookie As String
            Set(value As String)
                m_Datei_Cookie = value
            End Set
        End Property
        Public WriteOnly Property Datei_Name As String
            Set(value As String)
                m_Datei_Name = value
            End Set
        End Property
        Public WriteOnly Property Datei_URL As String
            Set(value As String)
                m_Datei_URL = value
            End Set
        End Property
        ''' <summary>
        ''' Return code of the most recent finished procedure call; 0 means success.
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
        ''' Runs a linear search of the Firmenliste result for the first row whose UnternehmensID
        ''' equals the given value, and copies its Name and WarenKorb into the ByRef arguments. With
        ''' no match, the ByRef arguments keep their previous values. The Boolean found flag is
        ''' returned through the String return type, so callers receive "True" or "False".
        ''' </summary>
        Public Function Get_FirmenInfosFromListe(ByVal FürFirmennummer As String, ByRef Firmenname As String, ByRef WarenkorbVorhanden As Boolean) As String

            Dim blnLiegtvor As Boolean = False
            Dim tblFirmen As DataTable
            tblFirmen = Firmenliste()
            For Each Row As DataRow In tblFirmen.Rows
                ' The cell is compared late-bound with the given string. For text values Option
                ' Compare Text makes the match ignore case, so "ab12" matches "AB12".
                If Row("UnternehmensID") = FürFirmennummer Then
                    Firmenname = UtilString.NZ(Row("Name"))
                    WarenkorbVorhanden = UtilString.NZ(Row("WarenKorb"))
                    blnLiegtvor = True
                    Exit For
                End If
            Next

            Return blnLiegtvor

        End Function
        ''' <summary>
        ''' Loads the company list for the current server and customer number through
        ''' EvrovanService_FirmenListe. It returns Nothing and shows the error text when the return
        ''' code is not 0.
        ''' </summary>
        Public Function Firmenliste() As DataTable

            Dim cmd As New SqlCommand

            ' Reset to 120 spaces before each call and sent as the starting value of the
            ' @FehlerTxt in/out parameter. m_rc goes in with its value from the previous call.
            m_FehlerTxt = Space(120)
            cmd.Connection = SqlConnector.GetSqlCon
            cmd.CommandTimeout = 180
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "EvrovanService_FirmenListe"
            cmd.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsWebService.Evrovan_ServerNr)
            cmd.Parameters.AddWithValue("@Evrovan_Kdnr", m_clsWebService.Evrovan_KdNr)
            cmd.Parameters.AddWithValue("@rc", m_rc)
            cmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
            cmd.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
            cmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput
            Dim tblListe As DataTable = SqlConnector.GetData(cmd)
            ' The output parameters are read only after GetData has run the command, and they
            ' replace the stored result of the previous call.
            m_rc = UtilInt.NZ(cmd.Parameters("@rc").Value)
            m_FehlerTxt = UtilString.NZ(cmd.Parameters("@FehlerTxt").Value)

            ' The empty branch is the success path. Any nonzero code shows the procedure's text in
            ' a message box, and the caller receives Nothing.
            If m_rc = 0 Then
            Else
                EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.PictureExclamation, "Fehler bei der Verbindung")
                Return Nothing
            End If

            Return tblListe

        End Function
        ''' <summary>
        ''' Checks the SHKConnect login data together with OnlineTyp through
        ''' EvrovanService_PassWordTest. It returns True only for return code 0. A nonzero code
        ''' shows the procedure's error text, and any exception shows its full text. Both cases
        ''' return False, so unlike the other procedure calls here, no exception reaches the caller.
        ''' </summary>
        Public Function ZugangTesten() As Boolean

            Try
                Dim cmd As New SqlCommand
                m_FehlerTxt = Space(120)
                cmd.Connection = SqlConnector.GetSqlCon
                cmd.CommandTimeout = 180
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "EvrovanService_PassWordTest"
                cmd.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsWebService.Evrovan_ServerNr)
                cmd.Parameters.AddWithValue("@Evrovan_Kdnr", m_clsWebService.Evrovan_KdNr)
                cmd.Parameters.AddWithValue("@Typ", m_clsWebService.OnlineTyp)
                cmd.Parameters.AddWithValue("@FirmenNr", m_clsWebService.FirmenNummer)
                cmd.Parameters.AddWithValue("@SHKConnect_KdNr", m_clsWebService.SHKConnect_KdnR)
                cmd.Parameters.AddWithValue("@SHKConnect_Benutzername", m_clsWebService.SHKConnect_BenutzerName)
                cmd.Parameters.AddWithValue("@SHKConnect_Passwort", m_clsWebService.SHKConnect_Passwort)
                cmd.Parameters.AddWithValue("@rc", m_rc)
                cmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
                cmd.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
                cmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput
                cmd.ExecuteNonQuery()
                m_rc = UtilInt.NZ(cmd.Parameters("@rc").Value)
                m_FehlerTxt = UtilString.NZ(cmd.Parameters("@FehlerTxt").Value)
                If m_rc = 0 Then
                    Return True
                Else
                    EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.PictureExclamation, "Fehler bei der Verbindung")
                    Return False
                End If

            Catch wbex As Exception
                MsgBox(wbex.ToString)
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Loads the list of available files for the current company, login data and DateiTyp. It
        ''' follows the same rc/FehlerTxt pattern as Firmenliste: on a nonzero code it returns
        ''' Nothing after a message, and exceptions propagate to the caller.
        ''' </summary>
        Public Function Dateienliste() As DataTable


            Dim cmd As New SqlCommand
            m_FehlerTxt = Space(120)
            cmd.Connection = SqlConnector.GetSqlCon
            cmd.CommandTimeout = 180
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "EvrovanService_DateiListe"
            cmd.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsWebService.Evrovan_ServerNr)
            cmd.Parameters.AddWithValue("@Evrovan_Kdnr", m_clsWebService.Evrovan_KdNr)
            cmd.Parameters.AddWithValue("@FirmenNr", m_clsWebService.FirmenNummer)
            cmd.Parameters.AddWithValue("@SHKConnect_KdNr", m_clsWebService.SHKConnect_KdnR)
            cmd.Parameters.AddWithValue("@SHKConnect_Benutzername", m_clsWebService.SHKConnect_BenutzerName)
            cmd.Parameters.AddWithValue("@SHKConnect_Passwort", m_clsWebService.SHKConnect_Passwort)
            cmd.Parameters.AddWithValue("@DateiTyp", m_clsWebService.DateiTyp)
            cmd.Parameters.AddWithValue("@rc", m_rc)
            cmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
            cmd.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
            cmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput
            Dim tblListe As DataTable = SqlConnector.GetData(cmd)
            m_rc = UtilInt.NZ(cmd.Parameters("@rc").Value)
            m_FehlerTxt = UtilString.NZ(cmd.Parameters("@FehlerTxt").Value)

            If m_rc = 0 Then
            Else
                EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.PictureExclamation, "Fehler bei der Verbindung")
                Return Nothing
            End If

            Return tblListe

        End Function

        ''' <summary>
        ''' Passes only m_Datei_Name and the account data to EvrovanService_Upload; no file content
        ''' is sent from this method. The explicit Return statements decide the result, True for
        ''' code 0 and False otherwise.
        ''' </summary>
        Public Function DateiUpload() As Boolean

            Dim cmd As New SqlCommand

            m_FehlerTxt = Space(120)

            DateiUpload = True
            cmd.Connection = SqlConnector.GetSqlCon
            cmd.CommandTimeout = 180
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "EvrovanService_Upload"
            cmd.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsWebService.Evrovan_ServerNr)
            cmd.Parameters.AddWithValue("@Evrovan_Kdnr", m_clsWebService.Evrovan_KdNr)
            cmd.Parameters.AddWithValue("@FirmenNr", m_clsWebService.FirmenNummer)
            cmd.Parameters.AddWithValue("@DateiTyp", m_clsWebService.DateiTyp)
            cmd.Parameters.AddWithValue("@Dateiname", m_Datei_Name)
            cmd.Parameters.AddWithValue("@SHKConnect_KdNr", m_clsWebService.SHKConnect_KdnR)
            cmd.Parameters.AddWithValue("@SHKConnect_Benutzername", m_clsWebService.SHKConnect_BenutzerName)
            cmd.Parameters.AddWithValue("@SHKConnect_Passwort", m_clsWebService.SHKConnect_Passwort)
            cmd.Parameters.AddWithValue("@rc", m_rc)
            cmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
            cmd.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
            cmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput
            cmd.ExecuteNonQuery()
            m_rc = UtilInt.NZ(cmd.Parameters("@rc").Value)
            m_FehlerTxt = UtilString.NZ(cmd.Parameters("@FehlerTxt").Value)

            If m_rc = 0 Then
            Else
                EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.PictureExclamation, "Fehler bei der Verbindung")
                Return False
            End If

            Return True

        End Function

        ''' <summary>
        ''' Completion callback for the command started in DateiDownload; the command comes back
        ''' through AsyncState. EndExecuteNonQuery must be called first, because it raises any error
        ''' from the procedure, and the catch shows that error as a message. After that the wait
        ''' window is told to stop, the running flag is cleared and the output parameters are read.
        ''' </summary>
        Private Sub DatanormDownload_HandleCallback(ByVal result As IAsyncResult)

            Try
                Dim cmd As System.Data.SqlClient.SqlCommand
                cmd = result.AsyncState
                cmd.EndExecuteNonQuery(result)
                ' The wait window is stopped before the return code is checked, so it also closes
                ' when the procedure reports an error.
                DateienWarteAnzSetzen(False, 0)
                m_blnDownloadLäuft = False

                m_rc = UtilInt.NZ(cmd.Parameters("@rc").Value)
                m_FehlerTxt = UtilString.NZ(cmd.Parameters("@FehlerTxt").Value)

                If m_rc = 0 Then

                Else
                    EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.PictureExclamation, "Fehler bei der Verbindung")
                    Return
                End If

                ' Runs only for return code 0, on the thread that executes this callback, which
                ' need not be the thread that called StarteDownLoad.
                m_del_VerarbeitungStart(Me, SourceDatei, TargetDatei)


            Catch wbex As Exception
                MsgBox(wbex.ToString)
                Return
            End Try

        End Sub


        ''' <summary>
        ''' Keeps one wait window in m_frmWarte and reuses it on later downloads. Hiding it only
        ''' sets AnzStop, and the window acts on that itself. Showing it creates the window when
        ''' needed and updates its file name and size first.
        ''' </summary>
        Private Sub DateienWarteAnzSetzen(ByVal WarteFensterAnzeigen As Boolean, ByVal DateiGroesse As Long)

            Try


                If WarteFensterAnzeigen = False Then
                    If Not m_frmWarte Is Nothing Then
                        m_frmWarte.AnzStop = True
                    End If
                Else
                    If m_frmWarte Is Nothing Then m_frmWarte = New WarteFenster
                    m_frmWarte.DateiName = SourceDatei
                    m_frmWarte.DateiGrösse = DateiGroesse
                    m_frmWarte.Show()
                End If
            Catch wbex As Exception
                MsgBox(wbex.ToString)
            End Try
        End Sub
        Private m_frmWarte As WarteFenster
        ''' <summary>
        ''' Signature of the follow-up step that receives this object and both file names after a
        ''' successful download.
        ''' </summary>
        Public Delegate Sub del_VerarbeitungNachDownload(ByVal clsWebDataOnline As DatanormOnline, ByVal SourceDatei As String, ByVal TargetDatei As String)
        Private m_del_VerarbeitungStart As del_VerarbeitungNachDownload

        ''' <summary>
        ''' The delegate must be stored before the command starts, because the callback reads
        ''' m_del_VerarbeitungStart. The wait window opens only after the asynchronous start has
        ''' returned. DateiDownload either returns True or rethrows, so a failed start reaches the
        ''' caller as an exception.
        ''' </summary>
        Public Function StarteDownLoad(ByVal del_VerarbeitungStart As del_VerarbeitungNachDownload, ByVal DateiGroesse As Long) As Boolean

            Dim tmpCallBack As AsyncCallback = AddressOf DatanormDownload_HandleCallback
            m_del_VerarbeitungStart = del_VerarbeitungStart
            If DateiDownload(tmpCallBack) = True Then
                DateienWarteAnzSetzen(True, DateiGroesse)
                Return True 'Erfolgreich!
            End If

            Return False

        End Function

        ''' <summary>
        ''' Builds the EvrovanService_Download call from the Datei_* fields and DownloadDir, and
        ''' starts it with BeginExecuteNonQuery. It returns as soon as the command is sent. The
        ''' result arrives only in the callback, which receives the command as its state object.
        ''' </summary>
        Private Function DateiDownload(ByVal callback As AsyncCallback) As Boolean

            Try

                Dim cmd As New SqlCommand
                m_FehlerTxt = Space(120)

                m_blnDownloadLäuft = True

                DateiDownload = True

                cmd.Connection = SqlConnector.GetSqlCon
                cmd.CommandTimeout = 180
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "EvrovanService_Download"
                cmd.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsWebService.Evrovan_ServerNr)
                cmd.Parameters.AddWithValue("@Directory", m_DownloadDir)
                cmd.Parameters.AddWithValue("@Dateiname", m_Datei_Name)
                cmd.Parameters.AddWithValue("@URL", m_Datei_URL)
                cmd.Parameters.AddWithValue("@Authentifizierung", m_Datei_Authentifizierung)
                cmd.Parameters.AddWithValue("@Username", m_Datei_Benutzer)
                cmd.Parameters.AddWithValue("@Password", m_Datei_Passwort)
                cmd.Parameters.AddWithValue("@Cookie", m_Datei_Cookie)
                cmd.Parameters.AddWithValue("@rc", m_rc)
                cmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
                cmd.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
                cmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput

                ' Passing cmd as the state object is how DatanormDownload_HandleCallback reaches
                ' the output parameters of this exact call.
                cmd.BeginExecuteNonQuery(callback, cmd)

            Catch wbex As Exception
                Throw wbex
            End Try

            Return True

        End Function

        ''' <summary>
        ''' Adds a row for the current company to Händler_DatanormOnline. The row gets HKZ,
        ''' FirmenNummer, the basket flag and a display name built from the address. Login columns
        ''' are not set here, so the row does not pass the default Benutzer/Passwort/Kundennummer
        ''' filter until they are filled elsewhere.
        ''' </summary>
        Public Sub OnlineFirmaBeiHändlerAnlegen()

            'FirmenNamen zusammensetzen
            Dim strFirmenname As String = m_clsWebService.FirmenName
            ' Only non-empty parts are appended. FirmenName "Firma A", Strasse "Weg 1", PLZ
            ' "12345", Ort "Stadt" and Land "DE" give "Firma A, Weg 1, 12345 Stadt, DE". With an
            ' empty PLZ the result is "Firma A, Weg 1 Stadt, DE".
            If Not IsStringLeer(m_clsWebService.Strasse) Then
                strFirmenname = strFirmenname & ", " & m_clsWebService.Strasse
            End If
            If Not IsStringLeer(m_clsWebService.PLZ) Then
                strFirmenname = strFirmenname & ", " & m_clsWebService.PLZ
            End If
            If Not IsStringLeer(m_clsWebService.Ort) Then
                strFirmenname = strFirmenname & " " & m_clsWebService.Ort
            End If
            If Not IsStringLeer(m_clsWebService.Land) Then
                strFirmenname = strFirmenname & ", " & m_clsWebService.Land
            End If

            Dim q As New SqlShortInsert("Händler_DatanormOnline")
            ' -1 makes the new entry visible to every user, through the filter
            ' "Evrovan_Benutzer=-1 OR Evrovan_Benutzer=<user>".
            q.AddFeldWithValue("Evrovan_Benutzer", -1)
            q.AddFeldWithValue("HKZ", m_clsWebService.HKZ)
            q.AddFeldWithValue("Firmennummer", m_clsWebService.FirmenNummer)
            q.AddFeldWithValue("FirmenBez", strFirmenname)
            q.AddFeldWithValue("Warenkorb", m_clsWebService.WarenkorbVorhanden)
            q.Execute()

        End Sub


        ''' <summary>
        ''' rc starts at 0 and the error text empty. Both directories default to stored paths, each
        ''' ending in a backslash.
        ''' </summary>
        Public Sub New(ByVal clsWebService As Artikel_WebService)

            m_clsWebService = clsWebService
            m_rc = 0
            m_FehlerTxt = ""
            m_DownloadDir = MakeDirNameWithBackSlash(globalVorgaben.Datanorm_PfadServer)
            m_DownloadDirVomClientAus = MakeDirNameWithBackSlash(globalVorgaben.Datanorm_PfadClientServer)

        End Sub

    End Class

    ''' <summary>
    ''' Reads the row with the given ID, further limited to rows of all users or the current user.
    ''' No credential filter is added, so rows with empty login fields are read too. When no row
    ''' matches, the four properties keep their previous values.
    ''' </summary>
    Public Sub ZugangsDatenLesen(ByVal ID As Long)

        Dim tblZugang As DataTable
        ' For ID 17 and user 5, the query becomes "SELECT * FROM Händler_DATANORMOnline WHERE
        ' ID=17 AND (Evrovan_Benutzer=-1 OR Evrovan_Benutzer=5)".
        tblZugang = GetZugangsDaten("ID=" & ID)

        If tblZugang.Rows.Count > 0 Then
            Me.SHKConnect_KdnR = tblZugang.Rows(0)("KundenNummer")
            Me.SHKConnect_BenutzerName = tblZugang.Rows(0)("Benutzer")
            Me.SHKConnect_Passwort = tblZugang.Rows(0)("Passwort")
            Me.FirmenNummer = tblZugang.Rows(0)("FirmenNummer")
        End If

    End Sub

    ''' <summary>
    ''' Fills the combo with the four display columns of the access rows. FürIDS switches both the
    ''' filter and the query builder to the _IDS login columns and uses "300;50;0;0" in place of
    ''' "100;50;0;0".
    ''' </summary>
    Public Sub ArtikelDeepFirmenComboSetzen(ByRef cbo As EvrovanMCComboBox, Optional ByVal FürIDS As Boolean = False)

        Dim arrColumns() As String = {"FirmenBez", "Firmennummer", "HKZ", "ID"}

        If Not FürIDS Then
            cbo.MehrspaltigeComboBoxSetzen(GetZugangsDatenSqlString("Benutzer<>'' AND Passwort<>'' AND Kundennummer<>''", True), _
            4, arrColumns, "100;50;0;0", False)
        Else
            cbo.MehrspaltigeComboBoxSetzen(GetZugangsDatenSqlString_IDS("Benutzer_IDS<>'' AND Passwort_IDS<>'' AND Kundennummer_IDS<>''", True), _
            4, arrColumns, "300;50;0;0", False)
        End If

    End Sub

    ''' <summary>
    ''' Appends the user restriction to the given condition, so callers pass a condition without a
    ''' leading AND. fürCombobox narrows SELECT * to FirmenNummer, FirmenBez, Hkz and ID.
    ''' </summary>
    Private Function GetZugangsDatenSqlString(Optional ByVal SQLEingrenzung As String = "Benutzer<>'' AND Passwort<>'' AND Kundennummer<>''", _
                                              Optional ByVal fürCombobox As Boolean = False) As String

        Dim lngUserID As Integer
        lngUserID = Quatero.Basis.ZugriffRecht.GetCurrentUserID
        If fürCombobox = False Then
            Return "SELECT * FROM Händler_DATANORMOnline WHERE " & SQLEingrenzung & _
                   " AND (Evrovan_Benutzer=-1 OR Evrovan_Benutzer=" & lngUserID & ")"
        Else
            Return "SELECT FirmenNummer,FirmenBez,Hkz,ID FROM Händler_DATANORMOnline WHERE " & SQLEingrenzung & _
                   " AND (Evrovan_Benutzer=-1 OR Evrovan_Benutzer=" & lngUserID & ")"
        End If

    End Function

    ''' <summary>
    ''' Returns the ID of the access row for the current HKZ that passes the condition and the user
    ''' restriction. HKZ is quoted with doubled apostrophes, so "O'X" becomes HKZ='O''X'.
    ''' </summary>
    Public Function GetDeepLink_ID(Optional ByVal SQLEingrenzung As String = "Benutzer<>'' AND Passwort<>'' AND Kundennummer<>''", _
                                   Optional ByVal fürCombobox As Boolean = False) As Integer

        Dim lngUserID As Integer
        lngUserID = Quatero.Basis.ZugriffRecht.GetCurrentUserID
        Return SqlConnector.DLookUp("ID", "Händler_DATANORMOnline", SQLEingrenzung & _
                   " AND (Evrovan_Benutzer=-1 OR Evrovan_Benutzer=" & lngUserID & ")" & " AND HKZ='" & Replace(Me.HKZ, "'", "''") & "'")

    End Function

    ''' <summary>
    ''' Builds the same query as GetZugangsDatenSqlString, except that the default condition checks
    ''' the _IDS login columns.
    ''' </summary>
    Private Function GetZugangsDatenSqlString_IDS(Optional ByVal SQLEingrenzung As String = "Benutzer_IDS<>'' AND Passwort_IDS<>'' AND Kundennummer_IDS<>''", _
                                                  Optional ByVal fürCombobox As Boolean = False) As String

        Dim lngUserID As Integer
        lngUserID = Quatero.Basis.ZugriffRecht.GetCurrentUserID
        If fürCombobox = False Then
            Return "SELECT * FROM Händler_DATANORMOnline WHERE " & SQLEingrenzung & _
                   " AND (Evrovan_Benutzer=-1 OR Evrovan_Benutzer=" & lngUserID & ")"
        Else
            Return "SELECT FirmenNummer,FirmenBez,Hkz,ID FROM Händler_DATANORMOnline WHERE " & SQLEingrenzung & _
                   " AND (Evrovan_Benutzer=-1 OR Evrovan_Benutzer=" & lngUserID & ")"
        End If

    End Function

    ''' <summary>
    ''' Looks up the row ID for the current HKZ, using the _IDS login columns as the default
    ''' condition.
    ''' </summary>
    Public Function Get_ID_IDS(Optional ByVal SQLEingrenzung As String = "Benutzer_IDS<>'' AND Passwort_IDS<>'' AND Kundennummer_IDS<>''") As Integer

        Dim lngUserID As Integer
        lngUserID = Quatero.Basis.ZugriffRecht.GetCurrentUserID
        Return SqlConnector.DLookUp("ID", "Händler_DATANORMOnline", SQLEingrenzung & _
                   " AND (Evrovan_Benutzer=-1 OR Evrovan_Benutzer=" & lngUserID & ")" & " AND HKZ='" & Replace(Me.HKZ, "'", "''") & "'")

    End Function
    ''' <summary>
    ''' Passes the condition through unchanged, so the default login-column filter of
    ''' GetZugangsDatenSqlString does not apply here.
    ''' </summary>
    Public Function GetZugangsDaten(Optional ByVal SQLEingrenzung As String = "") As DataTable

        Dim tblListe As New DataTable
        tblListe = SqlConnector.GetData(GetZugangsDatenSqlString(SQLEingrenzung))
        Return tblListe

    End Function


    ''' <summary>
    ''' Konstruktor mit Parameter
    ''' </summary>
    ''' <param name="Id">ID in der Tabelle Händler_DatanormOnline</param>
    Public Sub New(ByVal Id As Long)

        ' The defaults are set first, and the row then overwrites only the login fields and
        ' FirmenNummer. When the ID is not found, FirmenNummer stays 0.
        Me.New()
        Call ZugangsDatenLesen(Id)

    End Sub

    ''' <summary>
    ''' Konstruktor
    ''' </summary>
    Public Sub New()

        Dim objRegistry As New RegistryStr
        ' HKZ starts empty, so GetDeepLink_ID and Get_ID_IDS match HKZ='' until a caller sets it.
        Me.HKZ = ""
        ' The server number comes from stored default value "WarenkorbServerNr" and the customer
        ' number from the access-rights module, each read once when the object is built.
        Evrovan_ServerNr = UtilString.NZ(VorgabeInt.GetVorgabewert("WarenkorbServerNr"), 2)
        Evrovan_KdNr = UtilInt.NZ(Quatero.Basis.ZugriffRecht.GetEvrovanKundenNummer, 9999)
        Evrovan_BenutzerName = ""
        Evrovan_Passwort = ""
        FirmenNummer = 0
        WarenkorbVorhanden = False

    End Sub

End Class
