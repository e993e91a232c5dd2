' Looks up book data by ISBN across several configured catalogue sources and exposes the lookups,
' a batch run and ebook orders to COM clients. Each source has its own settings table filtered by
' ProgID. SEARCH_ISBN walks Artikel_Externe_Biblio in SortID order, dispatches on BiblioTyp to one
' per-source search method, and stops at the first hit. Every per-source search clears this
' ProgID's rows in TMP_Artikel_SucheErgebnis, lets the source's API object fill the table, then
' links those rows to existing Artikel records by EAN. Request and hit counts live in string
' properties whose getters and setters mirror them onto the frmMain info window built in the
' constructor. Init sets SqlConnect.ConnectionString, and objCon takes its connection from
' SqlConnect.GetSqlCon.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.basImportVorgaben

''' <summary>
''' The ComClass attribute publishes the class to COM under the three GUID constants below. COM
''' clients create it through the public parameterless constructor. Changing any of the GUIDs means
''' clients registered against the old value no longer find the class or its interfaces.
''' </summary>
<ComClass(clsCDBib.ClassId, clsCDBib.InterfaceId, clsCDBib.EventsId)> _
Public Class clsCDBib
    Implements IDisposable

#Region "COM-GUIDs"
    ''' <summary>
    ''' Class, interface and events identifiers used at COM registration; they have to stay stable
    ''' between builds for registered clients to keep working.
    ''' </summary>
    Public Const ClassId As String = "1ea05b87-b0ad-4d1f-ae4a-019ee2a5970e"
    Public Const InterfaceId As String = "6c602df9-c038-40af-8636-55cc631695aa"
    Public Const EventsId As String = "e9f75a8e-6bd4-41bd-8d7c-95547a3d4f4b"
#End Region

#Region "Interne Variablen"
    ''' <summary>
    ''' Info window showing request and hit counts. Every counter property reads or writes its
    ''' labels, so it has to exist before any counter is touched, which the constructor ensures.
    ''' </summary>
    Dim objInfoForm As frmMain
    ''' <summary>
    ''' Progress window, created anew by each search_isbn_stapel run and driven by it through
    ''' ProzBarStart, ProzBarInit and ProzBarEnde.
    ''' </summary>
    Dim objProzessBar As frmProzessbar

    ''' <summary>
    ''' Backing field of objCon. It is created lazily on first access and only closed, not
    ''' discarded, by Dispose.
    ''' </summary>
    Private _objCon As SqlConnection

    ''' <summary>
    ''' Created lazily by the first search or order call with the then-open connection, and reused
    ''' for the rest of the object's life.
    ''' </summary>
    Private objVorgaben As clsVorgaben

    ''' <summary>
    ''' Installation key. It filters every per-source settings table, the temp result table and the
    ''' UPDATE that links results, so rows of other installations are left alone.
    ''' </summary>
    Private strProgID As String

    ''' <summary>
    ''' Counters are kept as text because they go straight into labels. Arithmetic on them relies on
    ''' VB converting numeric text: "4" + 1 yields 5, which is stored back as "5".
    ''' </summary>
    Private strVLBAnfrage As String = "0" ' Suchanfragen
    Private strVLBTreffer As String = "0"

    Private strUmbreitAnfrage As String = "0"
    Private strUmbreitTreffer As String = "0"

    Private strKoeAnfrage As String = "0"
    Private strKoeTreffer As String = "0"

    Private strKNVAnfrage As String = "0"
    Private strKNVTreffer As String = "0"

    Private strBratavanAnfrage As String = "0"
    Private strBratavanTreffer As String = "0"

    Private CoverString As String = ""
    Private CoverPath As String = ""
    ''' <summary>
    ''' Set True by initKOELIWert during construction.
    ''' </summary>
    Private KoeistBratavan As Boolean = False
    ''' <summary>
    ''' Publisher name from the most recent name-only lookup. A source that opens but returns no
    ''' name resets it to an empty string.
    ''' </summary>
    Private Verlagsname As String = ""
    ''' <summary>
    ''' Per-source skip flags. Each is set when that source's database fails to open and, as an
    ''' instance field, stays set for this object's life, so SEARCH_ISBN stops dispatching to the
    ''' source. search_isbn_stapel does not consult them.
    ''' </summary>
    Private ignoreKoeDB As Boolean = False
    Private ignoreBratavanDB As Boolean = False
    Private ignoreKnvDB As Boolean = False
    Private ignoreVlbDB As Boolean = False
    Private ignoreUmbreitDB As Boolean = False
#End Region

#Region "Interface"
    ''' <summary>
    ''' Returns the shared SqlConnection typed as Object, so calls on it are late-bound. The getter
    ''' creates the connection on first use and opens it whenever it finds it closed, so each access
    ''' hands back an open connection. The Close calls in the methods below therefore only last
    ''' until the next access.
    ''' </summary>
    Public ReadOnly Property objCon() As Object
        Get
            If _objCon Is Nothing Then _objCon = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon
            If _objCon.State = ConnectionState.Closed Then _objCon.Open()
            Return _objCon
        End Get
    End Property

    ''' <summary>
    ''' Has to be set before any search or order call. In the string-built queries its single quotes
    ''' are doubled, so a value O'X is sent as O''X.
    ''' </summary>
    Property ProgID() As String
        Get
            Return strProgID
        End Get
        Set(ByVal value As String)
            strProgID = value
        End Set
    End Property

    ' Zeigt ob die Klasse noch existent ist, wird zum Release des Object gebraucht
    Public Function Aktiv() As Boolean
        ' Returns True on every call and carries no state; a client can call it to see whether the
        ' object still responds before releasing it.
        Return True
    End Function

    ' Diese Sub schließt die Komponente
    Public Sub Quit()
        ' The tray icon is hidden before exit so it does not linger in the notification area. Any
        ' error here, for example when the form is already disposed, is ignored so that
        ' Application.Exit still runs.
        Try
            objInfoForm.NotifyIcon1.Visible = False
        Catch ex As Exception

        End Try

        ' Application.Exit closes all message loops of the hosting process, not only this
        ' component's windows.
        Application.Exit()
    End Sub
#End Region


#Region "Allgemeine Funktionen"

    Private Sub initKOELIWert()
#Region "Beschreibung"
        '
        ' Über die Funktion soll eine globale Variable gefüllt werden, die anzeigt, 
        ' ob Kölemann als Subdistributor für Bratavan arbeitet z.B. Carlsen.
        ' 
        ' Wenn ja, werden beim Bestellprozess bei Kölemann die Preise weiter auf den Eigentumseintrag geschrieben. 
        ' Andernfalls wird die Bestellung sofort vorgenommen und die KNV bzw. Bratavan übergeben die Daten.
#End Region
        ' Sets the flag unconditionally; no setting or database value is read here.
        KoeistBratavan = True
    End Sub

    Public Sub SetPicturePath(ByVal Path As String)
        ' Forwards to the module function SetCoverPath; getPicturePath reads the same setting back
        ' through getCoverPath.
        SetCoverPath(Path)
    End Sub

    Public Function getPicturePath() As String
        Return getCoverPath()
    End Function

    ''' <summary>
    ''' Flag zum Anzeigen ob bei der warenguppenPosition das System_Neu oder das System_Alt von KNV verwendet wird
    ''' </summary>
    ''' <param name="neu">bei Parametereingabe=TRUE</param>
    ''' <remarks>Default = altes System = FALSE</remarks>
    Public Sub SetWarengruppenSystemKNV(ByVal neu As Boolean)
        SetWarengruppe_Neu(neu)
    End Sub

    Public Sub SetAuflagenEintragen(ByVal value As Boolean)
        ' Hands the choice straight to modCon; this class keeps no copy of it.
        modCon.SetAuflagenEintragen(value)
    End Sub

    Public Function getWarengruppenSystemKNV() As String
        ' Returns the module's current setting as text, the read side of SetWarengruppenSystemKNV.
        Return getWarengruppe_NeuAlt()
    End Function

    Public Sub New()
        MyBase.New()
        ' The info window is built first because every counter property writes to its labels.
        objInfoForm = New frmMain
        ' The integer 0 is converted to the text "0", matching the "0" start values of the backing
        ' fields, so the window starts in step with the properties.
        objInfoForm.intAnteilKNV.Text = 0
        objInfoForm.intAnteilVLB.Text = 0
        objInfoForm.intAnteilKOE.Text = 0
        objInfoForm.intAnteilBratavan.Text = 0
        objInfoForm.intAnteilUmbreit.Text = 0
        objInfoForm.intTrefferKNV.Text = 0
        objInfoForm.intTrefferVLB.Text = 0
        objInfoForm.intTrefferKOE.Text = 0
        objInfoForm.intTrefferBratavan.Text = 0
        objInfoForm.intTrefferUmbreit.Text = 0

        objInfoForm.Minimize()
        ' Any failure of initKOELIWert is swallowed, so construction, which COM clients rely on,
        ' never fails because of it.
        Try
            initKOELIWert()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>As New(); without MitInfoIcon the info window's tray icon stays hidden.</summary>
    Public Sub New(MitInfoIcon As Boolean)
        Me.New()
        If Not MitInfoIcon Then disableNotifyIcon()
    End Sub

    ''' <summary>
    ''' Prepares the runtime. It picks the registry company, reads the data path and the ODBC
    ''' connect setting from the libraPath section, configures SqlConnect and App, and writes a log
    ''' entry.
    ''' </summary>
    Public Sub Init(Optional ByVal RegistryFirma As String = "dordeRel-Buch")
        App.Softwarehaus = Business.Haus.BelleTra


        ' Assigned first, so that the GetSetting calls after it read under this company.
        Registry.RegistryStr.RegistryFirma = RegistryFirma

        ' GetDirectoryName drops the last path segment, so a stored C:\Daten\libras.mdb becomes
        ' C:\Daten.
        Dim Pfad = Path.GetDirectoryName(Registry.RegistryStr.GetSetting(RegistrySection.libraPath, "DatenMDB"))

        ' Nested single-line Ifs: a trailing backslash is added unless the text ends in .MDB or
        ' already ends in a backslash. C:\Daten becomes C:\Daten\, while C:\Daten\ stays as it is.
        If (Right(Pfad, 4).ToUpper <> ".MDB") Then If (Right(Pfad, 1) <> "\") Then Pfad = Pfad & "\"
        App.ProgPfad.DatenPfad = Pfad

        ' Stores the converted ODBC_Connect setting on SqlConnect, the same class that the objCon
        ' getter asks for its connection.
        Quatero.Basis.Datenbank.SqlConnect.ConnectionString = SqlHilf.GetSQLADOString(Registry.RegistryStr.GetSetting(RegistrySection.libraPath, "ODBC_Connect"), False)
        App.Init()

        ' Logs the initialisation at normal importance under the OnlineBib module.
        Anlegen("LiBraS Online-Bib wurde initialisiert", LibrasModul.OnlineBib, Wichtigkeit.Normal, LogEintragDebugLevel.Standard)
    End Sub

#End Region ' Allgemeine Funktionen

    'In VLB Preise eintragen.

    Public Sub VLB_Check_ArtikelVK(ByVal Artikelident As Integer, ByVal ISBN As String)
        'Aufbau Variablen
        Dim VLBAPI As clsVLBAPI
        ' Tries each VLB configuration of this ProgID in SortID order and stops at the first one
        ' whose CheckArtikelVK_ISBN accepts the article. One clsVLBAPI object is reused and
        ' reconfigured for every row.
        Dim conML As New SqlCommand

        ' Setze Objekt auf Inizialzustand zurück, um mit diesem zu arbeiten.

        If objCon.State = ConnectionState.Closed Then objCon.Open()
        Try
            Dim datareader As DataSet
            ' ProgID is concatenated with doubled quotes, so only this installation's rows are
            ' read.
            datareader = OpenRecordset("SELECT * FROM Artikel_VLB_Biblio WHERE ProgID='" & Replace(ProgID, "'", "''") & "' ORDER BY SortID")
            VLBAPI = New clsVLBAPI
            VLBAPI.ProgID = ProgID
            Dim intvcounter1 As Integer
            Dim VLB_DR As DataRow
            For intvcounter1 = 0 To datareader.Tables(0).Rows.Count - 1
                VLB_DR = datareader.Tables(0).Rows(intvcounter1)
                'Tabelle öffnen und Felder auslesen.

                VLBAPI.ProgID = ProgID
                VLBAPI.LieferantNr = VLB_DR.Item("Lieferantnr")
                VLBAPI.CDDB = VLB_DR.Item("CDDB").ToString
                VLBAPI.CDLogin = VLB_DR.Item("login").ToString
                VLBAPI.CDPwd = VLB_DR.Item("Pwd").ToString
                VLBAPI.CDPfad = VLB_DR.Item("PfadZuCD").ToString
                VLBAPI.OpenDatabase()
                ' On True the database is closed and the loop ends. On False it is closed before
                ' the next row opens its own, so at most one row's database is open at a time.
                If VLBAPI.CheckArtikelVK_ISBN(Artikelident, ISBN) Then
                    VLBAPI.CloseDatabase()
                    Exit For
                Else
                    VLBAPI.CloseDatabase()
                End If
            Next
        Catch ex As Exception
            ' Any error, including a missing column, is shown to the user and ends the loop; the
            ' connection is still closed afterwards.
            MsgBox(ex.Message)
        End Try
        ' Closes the shared connection; the next objCon access reopens it.
        Me.objCon.Close()
    End Sub

    ' Die Funktion durchsucht der Reihe nach die VLB/Bratavan/Umbreit Datenbanken und gibt zurück ob und wo der Datensatz gefunden wurde.
    Public Function SEARCH_ISBN(ByVal ISBN As String, Optional ByVal letztImportierteEintragen As Boolean = True, Optional ByVal MitBild As Boolean = False _
                                , Optional ByVal NurBildDownloaden As Boolean = False, Optional ByVal NurVerlagsnameAbrufen As Boolean = False) As Boolean
        ' Returns True once any source reports a hit for the ISBN, and counts that hit for the
        ' source. With NurVerlagsnameAbrufen True, a source counts as hitting when it returns a
        ' publisher name, which is stored in Verlagsname.
        Dim conML As New SqlCommand
        Dim colScrtID As New Collection

        ' Copies the image-only option into the shared NurBildDownload variable before any source
        ' is searched.
        NurBildDownload = NurBildDownloaden

        ' Stays False on the early exit and when no source reports a hit.
        SEARCH_ISBN = False

        'Test ob die Verbindung offen ist, ggf Ochrichten
        If objCon.State = ConnectionState.Closed Then
            Anlegen("OnlineSuche - Datenbankverbindung geschlossen, wird geöffnet", LibrasModul.OnlineBib, Wichtigkeit.High, LogEintragDebugLevel.Detail)
            objCon.Open()
        End If

        ' Clears earlier results of this ProgID; If(ProgID, "") sends an empty string when ProgID
        ' is Nothing. Each source search below clears the table again, so after a hit the table
        ' holds only the findings of the source that hit.
        conML.CommandText = "DELETE FROM TMP_Artikel_SucheErgebnis WHERE TMP_Artikel_SucheErgebnis.ProgID=@ProgID"
        conML.CommandType = System.Data.CommandType.Text
        conML.Connection = objCon
        conML.Parameters.AddWithValue("@ProgID", If(ProgID, ""))
        conML.ExecuteNonQuery()

        ' Trims and strips hyphens: " 3-12-345678-9 " becomes "3123456789", 10 characters, and
        ' goes on, while "12-34" becomes "1234", fewer than 9, and returns False after closing the
        ' connection.
        ISBN = Replace(Trim(ISBN), "-", "")
        If Len(ISBN) < 9 Then
            objCon.Close()
            Exit Function
        End If

        ' Instanz der Klasse erzeugen, falls noch nicht geschehen
        If IsNothing(objVorgaben) Then objVorgaben = New clsVorgaben(objCon)
        If IsNothing(GlobalVar) Then GlobalVar = New System_GlobaleVariablen(objCon)

        ISBN = Replace(ISBN, "-", "")

        Dim datareader As DataSet
        ' The source list is not filtered by ProgID; each per-source method filters its own
        ' settings table.
        datareader = OpenRecordset("SELECT * FROM Artikel_Externe_Biblio ORDER BY SortID")
        Anlegen("OnlineSuche - Suche wird gestartet - gefundene Lieferanten: " & datareader.Tables(0).Rows.Count.ToString(), LibrasModul.OnlineBib, Wichtigkeit.Normal, LogEintragDebugLevel.Detail)
        For intvcounter1 = 0 To datareader.Tables(0).Rows.Count - 1
            Dim ve_bib_dr As DataRow = datareader.Tables(0).Rows(intvcounter1)
            ' Values other than 1 to 5 match no Case, so such a row is skipped. A source whose
            ' skip flag is set is also passed over without a request being counted.
            Select Case ve_bib_dr.Item("BiblioTyp")
                Case 1                'Bratavan/Koemann Direktverbindung
                    ' Nach Datensatz suchen
                    If Not ignoreKoeDB Then
                        If KOE_BRATAVAN_Search_ISBN(ISBN, letztImportierteEintragen, MitBild, NurVerlagsnameAbrufen) Then

                            ' Next raises the counter to 1001, which is past Count - 1 for any
                            ' list of up to 1001 rows, so the walk ends after this hit.
                            intvcounter1 = 1000 ' Schleife direkt verlassen
                            ' The text counter is converted for the addition: "2" becomes 3 and is
                            ' stored as "3", and the setter refreshes its label.
                            KoeTreffer += 1 'Kölemann Treffer zählen
                            SEARCH_ISBN = True
                        End If
                    End If
                Case 2                'Bratavan
                    ' Nach Datensatz suchen
                    If Not ignoreBratavanDB Then
                        If Bratavan_Search_ISBN(ISBN, letztImportierteEintragen, MitBild, NurVerlagsnameAbrufen) Then

                            intvcounter1 = 1000 ' Schleife direkt verlassen
                            BratavanTreffer = BratavanTreffer + 1 'Bratavan Treffer zählen
                            SEARCH_ISBN = True
                        End If
                    End If
                Case 3                'KNV
                    ' Nach Datensatz suchen
                    If Not ignoreKnvDB Then
                        If KNV_Search_ISBN(ISBN, letztImportierteEintragen, MitBild, NurVerlagsnameAbrufen) Then

                            intvcounter1 = 1000 ' Schleife direkt verlassen
                            KNVTreffer = KNVTreffer + 1 'KNV Treffer zählen
                            SEARCH_ISBN = True
                        End If
                    End If
                Case 4 'VLB
                    ' Nach Datensatz suchen
                    If Not ignoreVlbDB Then
                        If VLB_Search_ISBN(ISBN, letztImportierteEintragen, MitBild, NurVerlagsnameAbrufen) Then
                            intvcounter1 = 1000 ' Schleife direkt verlassen
                            VLBTreffer = VLBTreffer + 1 'VLB Treffer zählen
                            SEARCH_ISBN = True
                        End If
                    End If
                Case 5  'UMBREIT
                    ' Nach Datensatz suchen
                    If Not ignoreUmbreitDB Then
                        If Umbreit_Search_ISBN(ISBN, letztImportierteEintragen, MitBild, NurVerlagsnameAbrufen) Then

                            intvcounter1 = 1000 ' Schleife direkt verlassen
                            UmbreitTreffer = UmbreitTreffer + 1 'Umbreit Treffer zählen
                            SEARCH_ISBN = True
                        End If
                    End If
            End Select ' Verlassen der Case Auswahl
        Next intvcounter1 ' Die Datenbankliste abarbeiten
        ' Closes the shared connection after the walk; the next objCon access reopens it.
        objCon.Close()
    End Function

#Region "Einzelnen Datensatz Suchvorgang"
    '############ Einzelnen Datensatz Suchvorgang
    '' Diese Funktion durchsucht die VLB nach Datensätzen und versucht Artikel hinzuzufügen.
    Public Function VLB_Search_ISBN(ByVal ISBN As String, Optional ByVal letztImportierteEintragen As Boolean = True, Optional ByVal MitBild As Boolean = False _
                                    , Optional ByVal nurVerlagsnameAbrufen As Boolean = False)
        'Aufbau Variablen
        Dim VLBAPI As clsVLBAPI
        ' Searches every VLB configuration of this ProgID and ORs their results, so later rows are
        ' still searched after a hit. Declared without As, the function returns an Object holding
        ' the Boolean.
        Dim conML As New SqlCommand
        Dim dtsG As DataSet
        Dim VLB_DR As DataRow
        Dim intvcounter1 As Integer

        Dim SearchResult As Boolean = False

        ' Setze Objekt auf Inizialzustand zurück, um mit diesem zu arbeiten.
        Dim WasOpen As Boolean = False
        If objCon.State = ConnectionState.Closed Then WasOpen = True : objCon.Open()

        ' Instanz der Klasse erzeugen, falls noch nicht geschehen
        If IsNothing(objVorgaben) Then objVorgaben = New clsVorgaben(objCon)
        If IsNothing(GlobalVar) Then GlobalVar = New System_GlobaleVariablen(objCon)

        ' Counts one VLB request per call, however many configured rows are tried.
        VLBAnfrage += 1

        Try
            ' Clears this ProgID's temp rows, so only this source's findings are left for the
            ' linking UPDATE below.
            conML.CommandText = "DELETE FROM TMP_Artikel_SucheErgebnis WHERE TMP_Artikel_SucheErgebnis.ProgID=@ProgID"
            conML.CommandType = System.Data.CommandType.Text
            conML.Connection = objCon
            conML.Parameters.AddWithValue("@ProgID", If(ProgID, ""))
            conML.ExecuteNonQuery()

            '###############################################################
            'neuer quick check:
            'Alle Tabellen durchsuchen, und zwar bis ein Datensatz gefunden
            'wurde, nach folgenden Kriterien in dieser Reihenfolge
            '###############################################################

            '1.  VLB
            dtsG = OpenRecordset("SELECT * FROM Artikel_VLB_Biblio WHERE ProgID='" & Replace(ProgID, "'", "''") & "' ORDER BY SortID")

            VLBAPI = New clsVLBAPI
            VLBAPI.ProgID = ProgID

            For intvcounter1 = 0 To dtsG.Tables(0).Rows.Count - 1
                VLB_DR = dtsG.Tables(0).Rows(intvcounter1)
                'Tabelle öffnen und Felder auslesen.
                Try
                    ' Nz maps a null surcharge to 0. Any conversion error, such as a missing
                    ' column or non-numeric text, also falls back to 0.
                    VLBAPI.VKAufschlag = EZString.Nz(VLB_DR.Item("VKImportProzZuschlag"), 0)
                Catch ex As Exception
                    VLBAPI.VKAufschlag = 0
                End Try
                VLBAPI.LieferantNr = VLB_DR.Item("Lieferantnr")
                VLBAPI.CDDB = VLB_DR.Item("CDDB").ToString
                VLBAPI.CDLogin = VLB_DR.Item("login").ToString
                VLBAPI.CDPwd = VLB_DR.Item("Pwd").ToString
                VLBAPI.CDPfad = VLB_DR.Item("PfadZuCD").ToString
                If VLBAPI.OpenDatabase() Then
                    ' In name-only mode, the first row whose database opens decides the result. A
                    ' non-empty name returns True and an empty one returns False; either way the
                    ' function returns at once, skipping SearchISBN and the UPDATE below.
                    If nurVerlagsnameAbrufen Then
                        Dim strReturnVerlagsname As String = ""
                        strReturnVerlagsname = VLBAPI.getVerlagsname(ISBN, strReturnVerlagsname)
                        If Not strReturnVerlagsname = "" Then
                            Verlagsname = strReturnVerlagsname
                            Return True
                        Else
                            Verlagsname = ""
                            Return False
                        End If
                    End If

                    ' Or keeps an earlier True, so one row finding the ISBN is enough for the
                    ' function to return True.
                    SearchResult = SearchResult Or (VLBAPI.SearchISBN(ISBN, letztImportierteEintragen, MitBild, True))
                Else
                    ' A failed open sets the skip flag and notifies the user, but the loop still
                    ' tries the remaining rows of this table.
                    ignoreVlbDB = True
                    clsPushNotification.showPushInfo("LiBraS Online-Bib:" & vbNewLine & vbNewLine & "Die VLB Datenbank konnte nicht verbunden werden und wird bis zum nächsten LiBraS Neustart übersprungen.", 10)
                End If
                ' Closed after each row, whether or not the open succeeded.
                VLBAPI.CloseDatabase()
            Next
        Catch ex As Exception
            ' Errors are shown in a message box and end the row loop; the UPDATE below still runs.
            MsgBox(ex.Message)
        End Try
        ' Links new findings to existing articles. Result rows of this ProgID that still have
        ' Artikelident 0 take the artikelident of the Artikel whose ISBN equals their EAN; rows
        ' without a match keep 0. The @ProgID parameter added before the Try is reused.
        conML.CommandText = "UPDATE TMP_Artikel_SucheErgebnis SET " & _
            "TMP_Artikel_SucheErgebnis.Artikelident=Artikel.artikelident " & _
        "FROM TMP_Artikel_SucheErgebnis " & _
        "INNER JOIN Artikel ON TMP_Artikel_SucheErgebnis.EAN = Artikel.ISBN " & _
        "WHERE TMP_Artikel_SucheErgebnis.Artikelident=0 AND TMP_Artikel_SucheErgebnis.ProgID=@ProgID"
        conML.Connection = objCon
        conML.ExecuteNonQuery()

        If WasOpen Then objCon.Close()

        VLB_Search_ISBN = SearchResult
    End Function

    '' Diese Funktion durchsucht die KNV nach Datensätzen und versucht Artikel hinzuzufügen.
    Public Function KNV_Search_ISBN(ByVal ISBN As String, Optional ByVal LetztImportierteEintragen As Boolean = True, Optional ByVal MitBild As Boolean = False _
                                    , Optional ByVal nurVerlagsnameAbrufen As Boolean = False) As Boolean
        'Aufbau Variablen
        Dim KNVAPI As clsKNVAPI
        ' Same flow as VLB_Search_ISBN for the KNV rows, except that each row's result replaces
        ' SearchResult. The return therefore reflects the last row whose database opened, and
        ' False when none opened.
        Dim conML As New SqlCommand
        Dim dtsG As DataSet
        Dim KNV_DR As DataRow
        Dim intvcounter1 As Integer

        Dim SearchResult As Boolean = False

        ' Setze Objekt auf Inizialzustand zurück, um mit diesem zu arbeiten.
        Dim WasOpen As Boolean = False
        If objCon.State = ConnectionState.Closed Then WasOpen = True : objCon.Open()

        ' Instanz der Klasse erzeugen, falls noch nicht geschehen
        If IsNothing(objVorgaben) Then objVorgaben = New clsVorgaben(objCon)
        If IsNothing(GlobalVar) Then GlobalVar = New System_GlobaleVariablen(objCon)

        ' Counts one KNV request per call.
        KNVAnfrage = KNVAnfrage + 1 'KNV Anfragen zählen
        Try
            conML.CommandText = "DELETE FROM TMP_Artikel_SucheErgebnis WHERE TMP_Artikel_SucheErgebnis.ProgID=@ProgID"
            conML.CommandType = System.Data.CommandType.Text
            conML.Connection = objCon
            conML.Parameters.AddWithValue("@ProgID", If(ProgID, ""))
            conML.ExecuteNonQuery()

            '###############################################################
            'neuer quick check:
            'Alle Tabellen durchsuchen, und zwar bis ein Datensatz gefunden
            'wurde, nach folgenden Kriterien in dieser Reihenfolge
            '###############################################################

            '7.  KNV
            dtsG = OpenRecordset("SELECT * FROM Artikel_KNV_Biblio WHERE ProgID='" & Replace(ProgID, "'", "''") & "' ORDER BY SortID")

            KNVAPI = New clsKNVAPI
            KNVAPI.ProgID = ProgID
            For intvcounter1 = 0 To dtsG.Tables(0).Rows.Count - 1
                KNV_DR = dtsG.Tables(0).Rows(intvcounter1)
                'Tabelle öffnen und Felder auslesen.
                Try
                    KNVAPI.VKAufschlag = EZString.Nz(KNV_DR.Item("VKImportProzZuschlag"), 0)
                Catch ex As Exception
                    KNVAPI.VKAufschlag = 0
                End Try
                KNVAPI.LieferantNr = KNV_DR.Item("Lieferantnr")
                KNVAPI.CDDB = KNV_DR.Item("CDDB").ToString
                ' Besides login and password, a KNV row supplies a Verkehrsnummer from its vkn
                ' column.
                KNVAPI.Verkehrsnummer = KNV_DR.Item("vkn").ToString
                KNVAPI.WebLogin = KNV_DR.Item("login").ToString
                KNVAPI.WebPwd = KNV_DR.Item("pwd").ToString

                If KNVAPI.OpenDatabase() Then
                    If nurVerlagsnameAbrufen Then
                        Dim strReturnVerlagsname As String = ""
                        strReturnVerlagsname = KNVAPI.getVerlagsname(ISBN, strReturnVerlagsname)
                        If Not strReturnVerlagsname = "" Then
                            Verlagsname = strReturnVerlagsname
                            Return True
                        Else
                            Verlagsname = ""
                            Return False
                        End If
                    End If

                    SearchResult = KNVAPI.SearchISBN(ISBN, LetztImportierteEintragen, MitBild, True)
                Else
                    ignoreKnvDB = True
                    clsPushNotification.showPushInfo("LiBraS Online-Bib:" & vbNewLine & vbNewLine & "Die KNV Datenbank konnte nicht verbunden werden und wird bis zum nächsten LiBraS Neustart übersprungen.", 10)
                End If
                KNVAPI.CloseDatabase()
            Next
        Catch ex As Exception
            ' Only login failures reach the user. Any other exception ends the row loop silently,
            ' and the UPDATE below still runs.
            If ex.Message.Contains("Login failed") Then
                MsgBox("Sie haben falsche Zugangsdaten für KNV eingetragen. Suche wird fehlerbedingt beendet")
            End If
        End Try
        conML.CommandText = "UPDATE TMP_Artikel_SucheErgebnis SET " & _
            "TMP_Artikel_SucheErgebnis.Artikelident=Artikel.artikelident " & _
        "FROM TMP_Artikel_SucheErgebnis " & _
        "INNER JOIN Artikel ON TMP_Artikel_SucheErgebnis.EAN = Artikel.ISBN " & _
        "WHERE TMP_Artikel_SucheErgebnis.Artikelident=0 AND TMP_Artikel_SucheErgebnis.ProgID=@ProgID"
        conML.Connection = objCon
        conML.ExecuteNonQuery()

        If WasOpen Then objCon.Close()

        Return SearchResult
    End Function

    '' Diese Funktion durchsucht die Umbreit nach Datensätzen und versucht Artikel hinzuzufügen.
    Public Function Umbreit_Search_ISBN(ByVal ISBN As String, Optional ByVal LetztImportierteEintragen As Boolean = True, Optional ByVal MitBild As Boolean = False _
                                    , Optional ByVal nurVerlagsnameAbrufen As Boolean = False) As Boolean
        'Aufbau Variablen
        Dim UmbreitAPI As clsUmbreitAPI
        ' Same flow for the Umbreit rows. No surcharge is read from the row here, so UmbreitAPI
        ' keeps whatever VKAufschlag it has after construction.
        Dim conML As New SqlCommand
        Dim dtsG As DataSet
        Dim Umbr_DR As DataRow
        Dim intvcounter1 As Integer

        Dim SearchResult As Boolean = False

        ' Setze Objekt auf Inizialzustand zurück, um mit diesem zu arbeiten.
        Dim WasOpen As Boolean = False
        If objCon.State = ConnectionState.Closed Then WasOpen = True : objCon.Open()

        ' Instanz der Klasse erzeugen, falls noch nicht geschehen
        If IsNothing(objVorgaben) Then objVorgaben = New clsVorgaben(objCon)
        If IsNothing(GlobalVar) Then GlobalVar = New System_GlobaleVariablen(objCon)

        ' Counts one Umbreit request per call.
        UmbreitAnfrage = UmbreitAnfrage + 1 'UMBREIT Anfragen zählen
        Try
            conML.CommandText = "DELETE FROM TMP_Artikel_SucheErgebnis WHERE TMP_Artikel_SucheErgebnis.ProgID=@ProgID"
            conML.CommandType = System.Data.CommandType.Text
            conML.Connection = objCon
            conML.Parameters.AddWithValue("@ProgID", If(ProgID, ""))
            conML.ExecuteNonQuery()

            '###############################################################
            'neuer quick check:
            'Alle Tabellen durchsuchen, und zwar bis ein Datensatz gefunden
            'wurde, nach folgenden Kriterien in dieser Reihenfolge
            '###############################################################

            '5.  Umbreit
            dtsG = OpenRecordset("SELECT * FROM Artikel_Umbreit_Biblio WHERE ProgID='" & Replace(ProgID, "'", "''") & "' ORDER BY SortID")

            UmbreitAPI = New clsUmbreitAPI
            UmbreitAPI.ProgID = ProgID
            For intvcounter1 = 0 To dtsG.Tables(0).Rows.Count - 1
                Umbr_DR = dtsG.Tables(0).Rows(intvcounter1)
                'Tabelle öffnen und Felder auslesen.
                UmbreitAPI.LieferantNr = Umbr_DR.Item("Lieferantnr")
                UmbreitAPI.CDDB = Umbr_DR.Item("CDDB").ToString
                UmbreitAPI.WebLogin = Umbr_DR.Item("login").ToString
                UmbreitAPI.WebPwd = Umbr_DR.Item("pwd").ToString

                If UmbreitAPI.OpenDatabase() Then
                    If nurVerlagsnameAbrufen Then
                        Dim strReturnVerlagsname As String = ""
                        UmbreitAPI.getVerlagsname(ISBN, strReturnVerlagsname)
                        If Not strReturnVerlagsname = "" Then
                            Verlagsname = strReturnVerlagsname
                            Return True
                        Else
                            Verlagsname = ""
                            Return False
                        End If
                    End If
                    ' The result of each opened row replaces the previous one.
                    SearchResult = UmbreitAPI.SearchISBN(ISBN, LetztImportierteEintragen, MitBild, True)
                Else
                    ignoreUmbreitDB = True
                    clsPushNotification.showPushInfo("LiBraS Online-Bib:" & vbNewLine & vbNewLine & "Die Umbreit Datenbank konnte nicht verbunden werden und wird bis zum nächsten LiBraS Neustart übersprungen.", 10)
                End If
                UmbreitAPI.CloseDatabase()
            Next
        Catch ex As Exception
            ' Only login failures are reported; other exceptions end the loop without a message.
            If ex.Message.Contains("Login failed") Then
                MsgBox("Sie haben falsche Zugangsdaten für Umbreit eingetragen. Suche wird fehlerbedingt beendet")
            End If
        End Try
        conML.CommandText = "UPDATE TMP_Artikel_SucheErgebnis SET " & _
            "TMP_Artikel_SucheErgebnis.Artikelident=Artikel.artikelident " & _
        "FROM TMP_Artikel_SucheErgebnis " & _
        "INNER JOIN Artikel ON TMP_Artikel_SucheErgebnis.EAN = Artikel.ISBN " & _
        "WHERE TMP_Artikel_SucheErgebnis.Artikelident=0 AND TMP_Artikel_SucheErgebnis.ProgID=@ProgID"
        conML.Connection = objCon
        conML.ExecuteNonQuery()

        If WasOpen Then objCon.Close()
        Return SearchResult


    End Function

    ''' <summary>
    ''' Suche mittels Bratavan
    ''' </summary>
    ''' <param name="ISBN"></param>
    ''' <param name="letztImportierteEintragen"></param>
    ''' <param name="MitBild"></param>
    ''' <returns></returns>
    Public Function Bratavan_Search_ISBN(ByVal ISBN As String, Optional ByVal letztImportierteEintragen As Boolean = True _
                                      , Optional ByVal MitBild As Boolean = False _
                                      , Optional ByVal nurVerlagsnameAbrufen As Boolean = False) As Boolean
        'Aufbau Variablen
        Dim Libriapi As clsBratavanApi
        ' Same flow for the Bratavan rows through clsBratavanApi. The CDDB column is assigned to
        ' WebDB here, and the return reflects the last row whose database opened.
        Dim conML As New SqlCommand
        Dim dtsG As DataSet
        Dim BRATAVAN_DR As DataRow
        Dim intvcounter1 As Integer

        ' Setze Objekt auf Inizialzustand zurück, um mit diesem zu arbeiten.
        Dim WasOpen As Boolean
        If objCon.State = ConnectionState.Closed Then WasOpen = True : objCon.Open()

        ' Instanz der Klasse erzeugen, falls noch nicht geschehen
        If IsNothing(objVorgaben) Then objVorgaben = New clsVorgaben(objCon)
        If IsNothing(GlobalVar) Then GlobalVar = New System_GlobaleVariablen(objCon)
        ' Bratavan Onlinebestellung
        BratavanAnfrage = BratavanAnfrage + 1 'Bratavan Anfragen zählen
        ' A Boolean defaults to False, so if no row opens the function returns False.
        Dim SearchResult As Boolean
        Try
            conML.CommandText = "DELETE FROM TMP_Artikel_SucheErgebnis WHERE TMP_Artikel_SucheErgebnis.ProgID=@ProgID"
            conML.CommandType = System.Data.CommandType.Text
            conML.Connection = objCon
            conML.Parameters.AddWithValue("@ProgID", If(ProgID, ""))
            conML.ExecuteNonQuery()

            '###############################################################
            'neuer quick check:
            'Alle Tabellen durchsuchen, und zwar bis ein Datensatz gefunden
            'wurde, nach folgenden Kriterien in dieser Reihenfolge
            '###############################################################

            '2.  Bratavan
            dtsG = OpenRecordset("SELECT * FROM Artikel_Bratavan_Biblio WHERE ProgID='" & Replace(ProgID, "'", "''") & "' ORDER BY SortID")

            Libriapi = New clsBratavanApi
            Libriapi.ProgID = ProgID
            For intvcounter1 = 0 To dtsG.Tables(0).Rows.Count - 1
                BRATAVAN_DR = dtsG.Tables(0).Rows(intvcounter1)

                'Tabelle öffnen und Felder auslesen.
                Try
                    Libriapi.VKAufschlag = EZString.Nz(BRATAVAN_DR.Item("VKImportProzZuschlag"), 0)
                Catch ex As Exception
                    Libriapi.VKAufschlag = 0
                End Try
                Libriapi.LieferantNr = BRATAVAN_DR.Item("Lieferantnr")
                Libriapi.WebDB = BRATAVAN_DR.Item("CDDB").ToString
                Libriapi.WebLogin = BRATAVAN_DR.Item("login").ToString
                Libriapi.WebPwd = BRATAVAN_DR.Item("Pwd").ToString
                ' A failed open sets ignoreBratavanDB, which makes SEARCH_ISBN skip BiblioTyp 2
                ' from then on.
                If Libriapi.OpenDatabase() Then
                    If nurVerlagsnameAbrufen Then
                        Dim strReturnVerlagsname As String = ""
                        strReturnVerlagsname = Libriapi.getVerlagsname(ISBN, strReturnVerlagsname)
                        If Not strReturnVerlagsname = "" Then
                            Verlagsname = strReturnVerlagsname
                            Return True
                        Else
                            Verlagsname = ""
                            Return False
                        End If
                    End If
                    SearchResult = Libriapi.SearchISBN(ISBN, letztImportierteEintragen, MitBild, True)
                Else
                    ignoreBratavanDB = True

                    clsPushNotification.showPushInfo("LiBraS Online-Bib:" & vbNewLine & vbNewLine & "Die Bratavan Datenbank konnte nicht verbunden werden und wird bis zum nächsten LiBraS Neustart übersprungen.", 10)
                End If
                Libriapi.CloseDatabase()
            Next
        Catch ex As Exception
            ' Errors are shown and end the loop; the linking UPDATE still runs.
            MsgBox(ex.Message)
        End Try

        conML.CommandText = "UPDATE TMP_Artikel_SucheErgebnis SET " & _
                            "TMP_Artikel_SucheErgebnis.Artikelident=Artikel.artikelident " & _
                        "FROM TMP_Artikel_SucheErgebnis " & _
                        "INNER JOIN Artikel ON TMP_Artikel_SucheErgebnis.EAN = Artikel.ISBN " & _
                        "WHERE TMP_Artikel_SucheErgebnis.Artikelident=0 AND TMP_Artikel_SucheErgebnis.ProgID=@ProgID"
        conML.Connection = objCon
        conML.ExecuteNonQuery()

        If WasOpen Then objCon.Close()
        Bratavan_Search_ISBN = SearchResult
    End Function
#End Region

#Region "Bratavan/Koemann Funktionen"

    Public Function KOE_BRATAVAN_Search_ISBN(ByVal ISBN As String, Optional ByVal letztImportierteVerarbeiten As Boolean = True, Optional ByVal MitBild As Boolean = False _
                                          , Optional ByVal nurVerlagsnameAbrufen As Boolean = False) As Boolean
        'Aufbau Variablen
        Dim KoeApi As clsLIBRIKOEAPI
        ' Same flow for the Artikel_KOE_Biblio rows through clsLIBRIKOEAPI, counted under the Koe
        ' request and hit properties.
        Dim conML As New SqlCommand
        Dim dtsG As DataSet
        Dim BRATAVAN_DR As DataRow
        Dim intvcounter1 As Integer

        Dim WasOpen As Boolean
        If objCon.State = ConnectionState.Closed Then WasOpen = True : objCon.Open()

        ' Instanz der Klasse erzeugen, falls noch nicht geschehen
        If IsNothing(objVorgaben) Then objVorgaben = New clsVorgaben(objCon)
        If IsNothing(GlobalVar) Then GlobalVar = New System_GlobaleVariablen(objCon)

        ' Koemannn Onlinebestellung vorbereiteb
        KoeAnfrage = KoeAnfrage + 1 'Kölemann Anfragen zählen
        Dim SearchResult As Boolean
        Try
            conML.CommandText = "DELETE FROM TMP_Artikel_SucheErgebnis WHERE TMP_Artikel_SucheErgebnis.ProgID=@ProgID"
            conML.CommandType = System.Data.CommandType.Text
            conML.Connection = objCon
            conML.Parameters.AddWithValue("@ProgID", If(ProgID, ""))
            conML.ExecuteNonQuery()

            '###############################################################
            'neuer quick check:
            'Alle Tabellen durchsuchen, und zwar bis ein Datensatz gefunden
            'wurde, nach folgenden Kriterien in dieser Reihenfolge
            '###############################################################

            '3.  BrataVan/Koemann
            dtsG = OpenRecordset("SELECT * FROM Artikel_KOE_Biblio WHERE ProgID='" & Replace(ProgID, "'", "''") & "' ORDER BY SortID")

            KoeApi = New clsLIBRIKOEAPI
            KoeApi.ProgID = ProgID
            For intvcounter1 = 0 To dtsG.Tables(0).Rows.Count - 1
                BRATAVAN_DR = dtsG.Tables(0).Rows(intvcounter1)
                'Tabelle öffnen und Felder auslesen.
                Try
                    KoeApi.VKAufschlag = EZString.Nz(BRATAVAN_DR.Item("VKImportProzZuschlag"), 0)
                Catch ex As Exception
                    KoeApi.VKAufschlag = 0
                End Try
                KoeApi.LieferantNr = BRATAVAN_DR.Item("Lieferantnr")
                KoeApi.CDDB = BRATAVAN_DR.Item("CDDB").ToString
                KoeApi.WebLogin = BRATAVAN_DR.Item("login").ToString
                KoeApi.WebPwd = BRATAVAN_DR.Item("Pwd").ToString

                If KoeApi.OpenDatabase() Then
                    If nurVerlagsnameAbrufen Then
                        Dim strReturnVerlagsname As String = ""
                        strReturnVerlagsname = KoeApi.getVerlagsname(ISBN, strReturnVerlagsname)
                        If Not strReturnVerlagsname = "" Then
                            Verlagsname = strReturnVerlagsname
                            Return True
                        Else
                            Verlagsname = ""
                            Return False
                        End If
                    End If

                    ' Each opened row's result replaces the previous one.
                    SearchResult = KoeApi.SearchISBN(ISBN, letztImportierteVerarbeiten, MitBild, True)

                Else
                    ' Makes SEARCH_ISBN skip BiblioTyp 1 for the rest of this object's life.
                    ignoreKoeDB = True
                    clsPushNotification.showPushInfo("LiBraS Online-Bib:" & vbNewLine & vbNewLine & "Die Könemann Datenbank konnte nicht verbunden werden und wird bis zum nächsten LiBraS Neustart übersprungen.", 10)
                End If
                KoeApi.CloseDatabase()
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conML.CommandText = "UPDATE TMP_Artikel_SucheErgebnis SET " & _
            "TMP_Artikel_SucheErgebnis.Artikelident=Artikel.artikelident " & _
        "FROM TMP_Artikel_SucheErgebnis " & _
        "INNER JOIN Artikel ON TMP_Artikel_SucheErgebnis.EAN = Artikel.ISBN " & _
        "WHERE TMP_Artikel_SucheErgebnis.Artikelident=0 AND TMP_Artikel_SucheErgebnis.ProgID=@ProgID"
        conML.Connection = objCon
        conML.ExecuteNonQuery()

        If WasOpen Then objCon.Close()
        KOE_BRATAVAN_Search_ISBN = SearchResult

    End Function

#End Region

#Region "Verarbeitungsoptionen - OLA, Online-Status, usw."
    Public Function KNV_Ola(ByVal VKN As String, ByVal Benutzer As String, ByVal PassWort As String, ByVal ISBN As String, ByVal Menge As Integer, ByVal Art As String, Optional ByVal AbholerName As String = "", Optional ByVal UnterVerkehrsNr As String = "", Optional ByVal Bestellzeichen As String = "", Optional ByVal Abteilung As String = "") As String
        ' Passes the order straight to a new clsKNVAPI's StartQuickOla with the caller's
        ' credentials. No settings table, counter or connection is touched, and the text returned
        ' is whatever StartQuickOla returns.
        Dim KNVApi As clsKNVAPI

        KNVApi = New clsKNVAPI
        KNV_Ola = KNVApi.StartQuickOla(VKN, Benutzer, PassWort, ISBN, Menge, Art, AbholerName, UnterVerkehrsNr, Bestellzeichen, Abteilung)
    End Function

    Public Function Bratavan_OLA() As String
        ' Returns an empty string on every call; nothing is sent.
        Return ""
    End Function

    '' Diese Sub hat die Aufgabe, automatisch die isbn Datenbank durchzuarbeiten und Preise einzutragen, sofern ein Datensatz gefunden wird.
    Public Sub search_isbn_stapel(Optional ByVal MitBild As Boolean = False, Optional ByVal ArtikelUpdate As Boolean = False)
        'Aufbau Variablen
        Dim setp As DataSet
        ' Works through the ISBNs in Artikel_ISBN_Stapel against every configured source.
        ' BibCollection is a 1-based VB Collection of API objects, ordered first by
        ' Artikel_Externe_Biblio and then by each table's SortID. ArtikelUpdate True goes ISBN by
        ' ISBN, trying sources until one hits, and removes each ISBN from the stack. False goes
        ' source by source, skips ISBNs an earlier source found, and leaves the stack rows in
        ' place.
        Dim Art_Bib As DataRow
        Dim BibListe_DR As DataRow
        Dim BibCollection As New Collection
        Dim bibliotyp As String

        Dim ModulLiBraSAPI As clsBratavanApi
        Dim NeuLiBraSAPI As clsLIBRIKOEAPI
        Dim KNVAPI As clsKNVAPI
        Dim VLBAPI As clsVLBAPI
        Dim UMBRAPI As clsUmbreitAPI

        Dim colStapelsFertig As New Collection
        Dim dtsG As DataSet

        Dim datareader As DataSet

        Dim intvcounter1, intvcounter2 As Integer

        ' Setze Objekt auf Inizialzustand zurück, um mit diesem zu arbeiten.
        Dim conML As New SqlCommand
        Try
            ' An error opening the connection is ignored here; the objCon getter tries again on
            ' its next access.
            If objCon.State = ConnectionState.Closed Then objCon.Open()
        Catch ex As Exception

        End Try

        ' A batch run never restricts itself to image downloads.
        NurBildDownload = False

        ' Instanz der Klasse erzeugen, falls noch nicht geschehen
        If IsNothing(objVorgaben) Then objVorgaben = New clsVorgaben(objCon)
        If IsNothing(GlobalVar) Then GlobalVar = New System_GlobaleVariablen(objCon)

        ' Clears the temp result rows through SqlConnect.RunSql, with ProgID quoted inline and its
        ' quotes doubled.
        Quatero.Basis.Datenbank.SqlConnect.RunSql("DELETE FROM TMP_Artikel_SucheErgebnis WHERE TMP_Artikel_SucheErgebnis.ProgID='" & Replace(ProgID, "'", "''") & "'")

        '###############################################################
        'neuer quick check:
        'Alle Tabellen durchsuchen, und zwar bis ein Datensatz gefunden
        'wurde, nach folgenden Kriterien in dieser Reihenfolge
        '###############################################################


        datareader = OpenRecordset("SELECT * FROM Artikel_Externe_Biblio ORDER BY SortID")
        For intvcounter1 = 0 To datareader.Tables(0).Rows.Count - 1
            Art_Bib = datareader.Tables(0).Rows(intvcounter1)
            ' Each Case creates one new API object per settings row, so a source with two
            ' configured rows appears twice in BibCollection and is tried twice.
            Select Case Art_Bib.Item("BiblioTyp")
                Case 1
                    '3.  KOELIBRI
                    dtsG = OpenRecordset("SELECT * FROM Artikel_KOE_Biblio WHERE ProgID='" & Replace(ProgID, "'", "''") & "' ORDER BY SortID")


                    For intvcounter2 = 0 To dtsG.Tables(0).Rows.Count - 1
                        BibListe_DR = dtsG.Tables(0).Rows(intvcounter2)

                        NeuLiBraSAPI = New clsLIBRIKOEAPI

                        Try
                            NeuLiBraSAPI.VKAufschlag = EZString.Nz(BibListe_DR.Item("VKImportProzZuschlag"), 0)
                        Catch ex As Exception
                            NeuLiBraSAPI.VKAufschlag = 0
                        End Try
                        NeuLiBraSAPI.ProgID = ProgID
                        NeuLiBraSAPI.LieferantNr = BibListe_DR.Item("Lieferantnr")
                        NeuLiBraSAPI.WebDB = BibListe_DR.Item("CDDB").ToString
                        NeuLiBraSAPI.WebLogin = BibListe_DR.Item("login").ToString
                        NeuLiBraSAPI.WebPwd = BibListe_DR.Item("Pwd").ToString

                        BibCollection.Add(NeuLiBraSAPI)
                    Next
                Case 2
                    dtsG = OpenRecordset("SELECT * FROM Artikel_Bratavan_Biblio WHERE ProgID='" & Replace(ProgID, "'", "''") & "' ORDER BY SortID")

                    For intvcounter2 = 0 To dtsG.Tables(0).Rows.Count - 1
                        BibListe_DR = dtsG.Tables(0).Rows(intvcounter2)

                        ModulLiBraSAPI = New clsBratavanApi

                        Try
                            ModulLiBraSAPI.VKAufschlag = EZString.Nz(BibListe_DR.Item("VKImportProzZuschlag"), 0)
                        Catch ex As Exception
                            ModulLiBraSAPI.VKAufschlag = 0
                        End Try
                        ModulLiBraSAPI.ProgID = ProgID
                        ModulLiBraSAPI.LieferantNr = BibListe_DR.Item("Lieferantnr")
                        ModulLiBraSAPI.WebDB = BibListe_DR.Item("CDDB").ToString
                        ModulLiBraSAPI.WebLogin = BibListe_DR.Item("login").ToString
                        ModulLiBraSAPI.WebPwd = BibListe_DR.Item("Pwd").ToString

                        BibCollection.Add(ModulLiBraSAPI)
                    Next

                Case 3 'KNV
                    '7.  KNV
                    dtsG = OpenRecordset("SELECT * FROM Artikel_KNV_Biblio WHERE ProgID='" & Replace(ProgID, "'", "''") & "' ORDER BY SortID")

                    For intvcounter2 = 0 To dtsG.Tables(0).Rows.Count - 1
                        BibListe_DR = dtsG.Tables(0).Rows(intvcounter2)

                        KNVAPI = New clsKNVAPI

                        Try
                            KNVAPI.VKAufschlag = EZString.Nz(BibListe_DR.Item("VKImportProzZuschlag"), 0)
                        Catch ex As Exception
                            KNVAPI.VKAufschlag = 0
                        End Try
                        KNVAPI.ProgID = ProgID
                        KNVAPI.LieferantNr = BibListe_DR.Item("Lieferantnr")
                        KNVAPI.CDDB = BibListe_DR.Item("CDDB").ToString
                        KNVAPI.Verkehrsnummer = BibListe_DR.Item("vkn").ToString
                        KNVAPI.WebLogin = BibListe_DR.Item("login").ToString
                        KNVAPI.WebPwd = BibListe_DR.Item("pwd").ToString

                        BibCollection.Add(KNVAPI)
                    Next
                Case 4 'VLB
                    '1.  VLB
                    dtsG = OpenRecordset("SELECT * FROM Artikel_VLB_Biblio WHERE ProgID='" & Replace(ProgID, "'", "''") & "' ORDER BY SortID")

                    For intvcounter2 = 0 To dtsG.Tables(0).Rows.Count - 1
                        BibListe_DR = dtsG.Tables(0).Rows(intvcounter2)

                        VLBAPI = New clsVLBAPI
                        VLBAPI.ProgID = ProgID
                        Try
                            VLBAPI.VKAufschlag = EZString.Nz(BibListe_DR.Item("VKImportProzZuschlag"), 0)
                        Catch ex As Exception
                            VLBAPI.VKAufschlag = 0
                        End Try
                        VLBAPI.LieferantNr = BibListe_DR.Item("Lieferantnr")
                        VLBAPI.CDDB = BibListe_DR.Item("CDDB").ToString
                        VLBAPI.CDLogin = BibListe_DR.Item("login").ToString
                        VLBAPI.CDPwd = BibListe_DR.Item("Pwd").ToString
                        VLBAPI.CDPfad = BibListe_DR.Item("PfadZuCD").ToString
                        BibCollection.Add(VLBAPI)
                    Next

                Case 5  'UMBREIT
                    '5.  Umbreit
                    dtsG = OpenRecordset("SELECT * FROM Artikel_Umbreit_Biblio WHERE ProgID='" & Replace(ProgID, "'", "''") & "' ORDER BY SortID")

                    For intvcounter2 = 0 To dtsG.Tables(0).Rows.Count - 1
                        BibListe_DR = dtsG.Tables(0).Rows(intvcounter2)

                        UMBRAPI = New clsUmbreitAPI
                        Try
                            UMBRAPI.VKAufschlag = EZString.Nz(BibListe_DR.Item("VKImportProzZuschlag"), 0)
                        Catch ex As Exception
                            UMBRAPI.VKAufschlag = 0
                        End Try
                        UMBRAPI.ProgID = ProgID

                        UMBRAPI.LieferantNr = BibListe_DR.Item("Lieferantnr")
                        UMBRAPI.WebDB = BibListe_DR.Item("CDDB").ToString
                        UMBRAPI.WebLogin = BibListe_DR.Item("login").ToString
                        UMBRAPI.WebPwd = BibListe_DR.Item("Pwd").ToString

                        BibCollection.Add(UMBRAPI)
                    Next
            End Select
        Next

        ' A new progress window is created for every run.
        objProzessBar = New frmProzessbar
        ' Removes stack rows with a null or empty ISBN before counting, so they do not enter the
        ' progress total.
        deleteISBNFromStapel("")
        ' GROUP BY yields each ISBN once even if it was stacked several times; descending order
        ' fixes the processing order.
        setp = OpenRecordset("SELECT ISBN FROM Artikel_ISBN_Stapel GROUP BY ISBN ORDER BY ISBN DESC")

        objProzessBar.Show()
        ' The progress range is the number of distinct ISBNs.
        objProzessBar.ProzBarStart(setp.Tables(0).Rows.Count)

        Dim ISBN_DR As DataRow

        If ArtikelUpdate Then
            For intvcounter1 = 0 To setp.Tables(0).Rows.Count - 1

                ISBN_DR = setp.Tables(0).Rows(intvcounter1)

                ' An empty ISBN is not searched, but it is still passed to deleteISBNFromStapel
                ' below, which for "" removes null and empty rows.
                If ISBN_DR.Item("ISBN").ToString = "" Then
                Else

                    ' Sources are tried in BibCollection order. OpenDatabase is late-bound because
                    ' the Collection holds Object, and it is called again for every ISBN.
                    For intvcounter2 = 1 To BibCollection.Count

                        If BibCollection.Item(intvcounter2).OpenDatabase Then
                            ' Counters are chosen by the runtime type's full name, so a source
                            ' class that is renamed or moved to another namespace matches no Case
                            ' and goes uncounted.
                            bibliotyp = BibCollection.Item(intvcounter2).GetType().ToString
                            objProzessBar.ProzBarInit(intvcounter1, ISBN_DR.Item("isbn").ToString)

                            Select Case bibliotyp
                                Case "LiBraSBiblio.clsKNVAPI"
                                    KNVAnfrage = KNVAnfrage + 1 'KNV Anfragen zählen
                                Case "LiBraSBiblio.clskönemannApi" 'KOELIBRI
                                    KoeAnfrage = KoeAnfrage + 1 'Kölemann Anfragen zählen
                                Case "LiBraSBiblio.clsLIBRIKOEAPI" 'KOELIBRI
                                    KoeAnfrage = KoeAnfrage + 1 'Kölemann Anfragen zählen
                                Case "LiBraSBiblio.clsBratavanApi" 'Bratavan
                                    BratavanAnfrage = BratavanAnfrage + 1 'Bratavan Anfragen zählen
                                Case "LiBraSBiblio.clsVLBAPI" 'VLB
                                    VLBAnfrage = VLBAnfrage + 1 'VLB Anfragen zählen
                                Case "LiBraSBiblio.clsUmbreitAPI" 'Umbreit
                                    UmbreitAnfrage = UmbreitAnfrage + 1 'Umbreit Anfragen zählen
                            End Select
                            'Die ISBN müssen abgehakt werden

                            If CType(BibCollection.Item(intvcounter2), clsBaseLiBraSArtikelImport).SearchISBN(ISBN_DR.Item("ISBN").ToString, False, MitBild, True) Then
                                ' On a hit, 100 moves the counter past Count for any collection of
                                ' up to 100 sources, which ends the tries for this ISBN.
                                ' SearchISBN gets False and True as its second and fourth
                                ' arguments here, the reverse of the other mode.
                                intvcounter2 = 100
                                ' Records the ISBN under the key "K" plus the ISBN; the keys are
                                ' unique because the query grouped by ISBN.
                                colStapelsFertig.Add(ISBN_DR.Item("ISBN").ToString, "K" & ISBN_DR.Item("ISBN").ToString)
                                Select Case bibliotyp
                                    Case "LiBraSBiblio.clsKNVAPI"
                                        KNVTreffer = KNVTreffer + 1 'KNV Treffer zählen
                                    Case "LiBraSBiblio.clsLIBRIKOEAPI" 'KOELIBRI
                                        KoeTreffer = KoeTreffer + 1 'Kölemann Treffer zählen
                                    Case "LiBraSBiblio.clskönemannApi" 'KOELIBRI
                                        KoeTreffer = KoeTreffer + 1 'Kölemann Treffer zählen
                                    Case "LiBraSBiblio.clsBratavanApi" 'Bratavan
                                        BratavanTreffer = BratavanTreffer + 1 'Bratavan Treffer zählen
                                    Case "LiBraSBiblio.clsVLBAPI" 'VLB
                                        VLBTreffer = VLBTreffer + 1 'VLB Treffer zählen
                                    Case "LiBraSBiblio.clsUmbreitAPI" 'Umbreit
                                        UmbreitTreffer = UmbreitTreffer + 1 'Umbreit Treffer zählen
                                End Select
                            End If
                        End If
                    Next intvcounter2
                End If
                ' Each ISBN leaves the stack after its turn, hit or not, so an interrupted run
                ' resumes with the ISBNs not yet tried.
                deleteISBNFromStapel(ISBN_DR.Item("ISBN").ToString)
            Next intvcounter1 ' Die Artikel durchgehen

        Else
            ' Source-major mode: each source that opens processes the whole stack before the next
            ' source is tried.
            For intvcounter2 = 1 To BibCollection.Count
                'Alle open database durchgehen und entsprechende Kategorien addieren
                If BibCollection.Item(intvcounter2).OpenDatabase Then
                    ' The stack is reread for each source. This mode deletes nothing, so every
                    ' source sees the same ISBN list.
                    setp = OpenRecordset("SELECT ISBN FROM Artikel_ISBN_Stapel GROUP BY ISBN ORDER BY ISBN DESC")

                    For intvcounter1 = 0 To setp.Tables(0).Rows.Count - 1

                        ISBN_DR = setp.Tables(0).Rows(intvcounter1)

                        bibliotyp = BibCollection.Item(intvcounter2).GetType().ToString

                        objProzessBar.ProzBarInit(intvcounter1, ISBN_DR.Item("isbn").ToString)

                        ' Every ISBN counts as a request for every opened source, including ISBNs
                        ' an earlier source already found.
                        Select Case bibliotyp
                            Case "LiBraSBiblio.clsKNVAPI"
                                KNVAnfrage = KNVAnfrage + 1 'KNV Anfragen zählen
                            Case "LiBraSBiblio.clskönemannApi" 'KOELIBRI
                                KoeAnfrage = KoeAnfrage + 1 'Kölemann Anfragen zählen
                            Case "LiBraSBiblio.clsLIBRIKOEAPI" 'KOELIBRI
                                KoeAnfrage = KoeAnfrage + 1 'Kölemann Anfragen zählen
                            Case "LiBraSBiblio.clsBratavanApi" 'Bratavan
                                BratavanAnfrage = BratavanAnfrage + 1 'Bratavan Anfragen zählen
                            Case "LiBraSBiblio.clsVLBAPI" 'VLB
                                VLBAnfrage = VLBAnfrage + 1 'VLB Anfragen zählen
                            Case "LiBraSBiblio.clsUmbreitAPI" 'Umbreit
                                UmbreitAnfrage = UmbreitAnfrage + 1 'Umbreit Anfragen zählen
                        End Select

                        Try
                            ' Reading a missing key from a VB Collection throws, so the Catch
                            ' branch is the not-found-yet path. An ISBN already in
                            ' colStapelsFertig is skipped, and any other is searched; only whether
                            ' the lookup throws matters.
                            bibliotyp = colStapelsFertig("K" & ISBN_DR.Item("ISBN").ToString)
                        Catch ex As Exception
                            'Die ISBN müssen abgehakt werden
                            If CType(BibCollection.Item(intvcounter2), clsBaseLiBraSArtikelImport).SearchISBN(ISBN_DR.Item("ISBN").ToString, True, MitBild, False) Then
                                ' Recording the hit makes every later source skip this ISBN.
                                colStapelsFertig.Add(ISBN_DR.Item("ISBN").ToString, "K" & ISBN_DR.Item("ISBN").ToString)
                                bibliotyp = BibCollection.Item(intvcounter2).GetType().ToString
                                Select Case bibliotyp
                                    Case "LiBraSBiblio.clsKNVAPI"
                                        KNVTreffer = KNVTreffer + 1 'KNV Treffer zählen
                                    Case "LiBraSBiblio.clsLIBRIKOEAPI" 'KOELIBRI
                                        KoeTreffer = KoeTreffer + 1 'Kölemann Treffer zählen
                                    Case "LiBraSBiblio.clskönemannApi" 'KOELIBRI
                                        KoeTreffer = KoeTreffer + 1 'Kölemann Treffer zählen
                                    Case "LiBraSBiblio.clsBratavanApi" 'Bratavan
                                        BratavanTreffer = BratavanTreffer + 1 'Bratavan Treffer zählen
                                    Case "LiBraSBiblio.clsVLBAPI" 'VLB
                                        VLBTreffer = VLBTreffer + 1 'VLB Treffer zählen
                                    Case "LiBraSBiblio.clsUmbreitAPI" 'Umbreit
                                        UmbreitTreffer = UmbreitTreffer + 1 'Umbreit Treffer zählen
                                End Select
                            End If
                        End Try
                    Next intvcounter1
                    ' Each source is closed after its whole ISBN list. Sources that failed to open
                    ' are neither searched nor closed.
                    BibCollection.Item(intvcounter2).closeDatabase()
                End If
            Next intvcounter2
        End If
        ' Closes the progress display once both modes are done.
        objProzessBar.ProzBarEnde()

        ' Closes the shared connection; the next objCon access reopens it.
        objCon.Close()
    End Sub
#End Region 'Verarbeitungsoptionen

#Region "OLA Funktionen und Optionen"


    ''' <summary>
    ''' Diese Sub sendet das Ebookkauf-Signal an Umbreit und gibt den Link zurück, von dem das buch runtergeladen werden kann, oder ERROR.
    ''' </summary>
    ''' <param name="EAN"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function OrderEbookUmbreit(ByVal EAN As String) As String
        'Aufbau Variablen
        Dim UmbreitAPI As clsUmbreitAPI
        ' Orders an ebook through the Umbreit configuration of this ProgID. The result is the link
        ' text from StartOrderEbook, or "ERROR".
        Dim conML As New SqlCommand
        Dim dtsG As DataSet
        Dim Umbr_DR As DataRow
        Dim intvcounter1 As Integer
        Dim WasOpen As Boolean

        OrderEbookUmbreit = "ERROR"

        ' Setze Objekt auf Inizialzustand zurück, um mit diesem zu arbeiten.

        If objCon.State = ConnectionState.Closed Then WasOpen = True : objCon.Open()
        ' Instanz der Klasse erzeugen, falls noch nicht geschehen
        If IsNothing(objVorgaben) Then objVorgaben = New clsVorgaben(objCon)
        If IsNothing(GlobalVar) Then GlobalVar = New System_GlobaleVariablen(objCon)

        ' The request is counted before the outcome is known, so failed orders count as requests
        ' too.
        UmbreitAnfrage = UmbreitAnfrage + 1 'UMBREIT Anfragen zählen
        Try


            '5.  Umbreit
            dtsG = OpenRecordset("SELECT * FROM Artikel_Umbreit_Biblio WHERE ProgID='" & Replace(ProgID, "'", "''") & "' ORDER BY SortID")
            UmbreitAPI = New clsUmbreitAPI
            UmbreitAPI.ProgID = ProgID
            ' Exactly one settings row is required; with none or several, the result stays
            ' "ERROR". intvcounter1 is never assigned, so Rows(intvcounter1) is the first row.
            If dtsG.Tables(0).Rows.Count = 1 Then
                Umbr_DR = dtsG.Tables(0).Rows(intvcounter1)
                'Tabelle öffnen und Felder auslesen.
                UmbreitAPI.LieferantNr = Umbr_DR.Item("Lieferantnr")
                UmbreitAPI.CDDB = Umbr_DR.Item("CDDB").ToString
                UmbreitAPI.WebLogin = Umbr_DR.Item("login").ToString
                UmbreitAPI.WebPwd = Umbr_DR.Item("pwd").ToString

                OrderEbookUmbreit = UmbreitAPI.StartOrderEbook(EAN)
                ' Any result other than the literal "ERROR" counts as a hit.
                If Not OrderEbookUmbreit = "ERROR" Then
                    UmbreitTreffer = UmbreitTreffer + 1 'UMBREIT Treffer zählen
                End If
            End If
        Catch ex As Exception
            ' An exception thrown before StartOrderEbook returns leaves the result at "ERROR";
            ' only login failures are reported to the user.
            If ex.Message.Contains("Login failed") Then
                MsgBox("Sie haben falsche Zugangsdaten für Umbreit eingetragen. Suche wird fehlerbedingt beendet")
            End If
        End Try

    End Function

    ''' <summary>
    ''' Diese Sub sendet das Ebookkauf-Signal an KNV und gibt den Link zurück, von dem das buch runtergeladen werden kann, oder ERROR.
    ''' </summary>
    ''' <param name="EAN"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function OrderEbookKNV(ByVal EAN As String, ByVal Format As String, ByVal KundenName As String, ByVal LänderCode As String) As String
        'Aufbau Variablen
        Dim KNVAPI As clsKNVAPI
        ' Orders an ebook through the KNV configuration of this ProgID, passing format, customer
        ' name and country code through to startOrderEbook. The result is its text, or "ERROR".
        Dim conML As New SqlCommand
        Dim dtsG As DataSet
        Dim KNV_DR As DataRow
        Dim intvcounter1 As Integer
        Dim WasOpen As Boolean

        ' Setze Objekt auf Inizialzustand zurück, um mit diesem zu arbeiten.

        OrderEbookKNV = "ERROR"

        If objCon.State = ConnectionState.Closed Then WasOpen = True : objCon.Open()

        ' Instanz der Klasse erzeugen, falls noch nicht geschehen
        If IsNothing(objVorgaben) Then objVorgaben = New clsVorgaben(objCon)
        If IsNothing(GlobalVar) Then GlobalVar = New System_GlobaleVariablen(objCon)

        ' Counted as a request whether or not the order succeeds.
        KNVAnfrage = KNVAnfrage + 1 'KNV Anfragen zählen
        Try

            '7.  KNV
            dtsG = OpenRecordset("SELECT * FROM Artikel_KNV_Biblio WHERE ProgID='" & Replace(ProgID, "'", "''") & "' ORDER BY SortID")
            KNVAPI = New clsKNVAPI
            KNVAPI.ProgID = ProgID
            ' Exactly one KNV settings row is required; the Else branch keeps "ERROR" for none or
            ' several rows.
            If dtsG.Tables(0).Rows.Count = 1 Then
                KNV_DR = dtsG.Tables(0).Rows(intvcounter1)
                'Tabelle öffnen und Felder auslesen.
                KNVAPI.LieferantNr = KNV_DR.Item("Lieferantnr")
                KNVAPI.CDDB = KNV_DR.Item("CDDB").ToString
                KNVAPI.WebLogin = KNV_DR.Item("login").ToString
                ' The Verkehrsnummer comes from the VKN column, read case-insensitively by the
                ' DataRow.
                KNVAPI.Verkehrsnummer = KNV_DR.Item("VKN").ToString
                KNVAPI.WebPwd = KNV_DR.Item("pwd").ToString

                OrderEbookKNV = KNVAPI.startOrderEbook(EAN, Format, KundenName, LänderCode)
                If Not OrderEbookKNV = "ERROR" Then
                    KNVTreffer = KNVTreffer + 1 'KNV Treffer zählen
                End If
            Else
                OrderEbookKNV = "ERROR"
            End If
        Catch ex As Exception
            ' Only login failures are reported; any other exception leaves the result at "ERROR"
            ' unless it was already set.
            If ex.Message.Contains("Login failed") Then
                MsgBox("Sie haben falsche Zugangsdaten für KNV eingetragen. Suche wird fehlerbedingt beendet")
            End If
        End Try

    End Function
#End Region

#Region "Hilfsfunktionen"

    Private Sub deleteISBNFromStapel(ByVal ISBN As String)
        Try
            ' CreateCommand goes through the late-bound objCon getter, which opens the connection
            ' if it is closed.
            Dim cmdDelete As SqlCommand = objCon.CreateCommand
            ' "" deletes the rows whose ISBN is null or empty. Any other value deletes every row
            ' with that ISBN through a parameter, including duplicates that the batch query had
            ' grouped together.
            If ISBN = "" Then
                cmdDelete.CommandText = "DELETE FROM Artikel_ISBN_Stapel WHERE ISBN IS NULL OR ISBN = ''"
            Else
                cmdDelete.CommandText = "DELETE FROM Artikel_ISBN_Stapel WHERE ISBN = @ISBN"
                cmdDelete.Parameters.AddWithValue("@ISBN", ISBN)
            End If
            cmdDelete.ExecuteNonQuery()
            cmdDelete = Nothing
        Catch ex As Exception
            ' Errors are logged and not rethrown, so a failed delete leaves the ISBN in the stack
            ' for the next run.
            writeLog("Fehler beim Löschen aus dem Stapel", ex.GetType.ToString(), "DeleteFromISBNStapel", ex.Message)
        End Try
    End Sub


#End Region

#Region "Hilfsfunktionen für BRATAVAN"

    ''' <summary>
    ''' Prüft ob es zur übergebenen ISBN einen Verlagsnamen gibt. Da bei Bratavan sonst die Amazon_CoverPath zugemüllt wird, benötigt die sub den ISBN um den Speicherpfad zu suchen.
    ''' </summary>
    ''' <param name="ISBN"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getVerlagsname(ByVal ISBN As String) As String
        ' Runs SEARCH_ISBN in name-only mode. Sources are tried in order until one returns a
        ' non-empty name, and each miss resets Verlagsname to "". The call also clears this
        ' ProgID's temp result rows and raises the request and hit counts.
        Me.SEARCH_ISBN(ISBN, False, False, False, True)
        Return Verlagsname
    End Function

    ''' <summary>
    ''' Shared, so it needs no instance and touches no instance state.
    ''' </summary>
    Public Shared Function Base64ToImage_Bratavan(ByVal base64String As String, ByVal Speicherpfad As String, ByVal ISBN As String) As String
        'wandelt base64 in ein Bild um und gibt den Pfad zurück
        Dim bytes As Byte() = Convert.FromBase64String(base64String)
        ' Convert.FromBase64String above throws on malformed input outside the Try, so that
        ' exception reaches the caller.
        Dim memstr As New MemoryStream(bytes, 0, bytes.Length)

        Dim strfilePath As String

        Try
            ' Write byte[] to the MemoryStream
            strfilePath = Speicherpfad & ISBN & ".jpg"
            memstr.Write(bytes, 0, bytes.Length)
            ' The True argument asks GDI+ to validate the image data while decoding.
            Dim img As Image = Image.FromStream(memstr, True)
            ' Saved as JPEG whatever format the decoded bytes had.
            img.Save(strfilePath, System.Drawing.Imaging.ImageFormat.Jpeg)
        Catch
            Return ""
        End Try

        ' The path is returned only if the file exists after saving; any failure inside the Try
        ' returns an empty string instead.
        If System.IO.File.Exists(strfilePath) Then
            Return strfilePath
        Else
            Return ""
        End If

    End Function
#End Region

#Region "Getter und Setter"

    ''' <summary>
    ''' All counter properties follow one pattern. The getter turns Nothing or "" into "0", returns
    ''' it and writes it into its label; the setter stores the text, writes the label and repaints
    ''' the info window. Reads therefore also touch the form.
    ''' </summary>
    Property VLBAnfrage() As String
        Get
            ' For a String, "= Nothing" is also true for "", so both become "0".
            strVLBAnfrage = IIf(strVLBAnfrage = Nothing, "0", strVLBAnfrage)
            ' Assigning to the property name inside Get sets the return value; it does not call
            ' the setter.
            VLBAnfrage = strVLBAnfrage
            objInfoForm.intAnteilVLB.Text = strVLBAnfrage
        End Get
        Set(ByVal Wert As String)
            strVLBAnfrage = Wert
            objInfoForm.intAnteilVLB.Text = strVLBAnfrage
            objInfoForm.Update()
        End Set
    End Property


    Property VLBTreffer() As String
        Get
            strVLBTreffer = IIf(strVLBTreffer = Nothing, "0", strVLBTreffer)
            VLBTreffer = strVLBTreffer
            objInfoForm.intTrefferVLB.Text = strVLBTreffer
        End Get
        Set(ByVal Wert As String)
            strVLBTreffer = Wert
            objInfoForm.intTrefferVLB.Text = strVLBTreffer
            objInfoForm.Update()
            ' Only this setter also pumps the message queue, letting the window and other pending
            ' events run in the middle of a search.
            Application.DoEvents()
        End Set
    End Property

    ''' <summary>
    ''' Same pattern, backing the Umbreit hit label.
    ''' </summary>
    Property UmbreitTreffer() As String
        Get
            strUmbreitTreffer = IIf(strUmbreitTreffer = Nothing, "0", strUmbreitTreffer)
            UmbreitTreffer = strUmbreitTreffer
            objInfoForm.intTrefferUmbreit.Text = strUmbreitTreffer
        End Get
        Set(ByVal Wert As String)
            strUmbreitTreffer = Wert
            objInfoForm.intTrefferUmbreit.Text = strUmbreitTreffer
            objInfoForm.Update()
        End Set
    End Property

    ''' <summary>
    ''' Same pattern, backing the Umbreit request label.
    ''' </summary>
    Property UmbreitAnfrage() As String
        Get
            strUmbreitAnfrage = IIf(strUmbreitAnfrage = Nothing, "0", strUmbreitAnfrage)
            UmbreitAnfrage = strUmbreitAnfrage
            objInfoForm.intAnteilUmbreit.Text = strUmbreitAnfrage
        End Get
        Set(ByVal Wert As String)
            strUmbreitAnfrage = Wert
            objInfoForm.intAnteilUmbreit.Text = strUmbreitAnfrage
            objInfoForm.Update()
        End Set
    End Property

    ''' <summary>
    ''' Same pattern for Könemann requests; the batch counts requests from both Könemann type names
    ''' here.
    ''' </summary>
    Property KoeAnfrage() As String
        Get
            strKoeAnfrage = IIf(strKoeAnfrage = Nothing, "0", strKoeAnfrage)
            KoeAnfrage = strKoeAnfrage
            objInfoForm.intAnteilKOE.Text = strKoeAnfrage
        End Get
        Set(ByVal Wert As String)
            strKoeAnfrage = Wert
            objInfoForm.intAnteilKOE.Text = strKoeAnfrage
            objInfoForm.Update()
        End Set
    End Property

    Property KoeTreffer() As String
        Get
            strKoeTreffer = IIf(strKoeTreffer = Nothing, "0", strKoeTreffer)
            KoeTreffer = strKoeTreffer
            objInfoForm.intTrefferKOE.Text = strKoeTreffer
        End Get
        Set(ByVal Wert As String)
            strKoeTreffer = Wert
            objInfoForm.intTrefferKOE.Text = strKoeTreffer
            objInfoForm.Update()
        End Set
    End Property

    ''' <summary>
    ''' Same pattern for KNV requests, raised by KNV_Search_ISBN, OrderEbookKNV and the batch.
    ''' </summary>
    Property KNVAnfrage() As String
        Get
            strKNVAnfrage = IIf(strKNVAnfrage = Nothing, "0", strKNVAnfrage)
            KNVAnfrage = strKNVAnfrage
            objInfoForm.intAnteilKNV.Text = strKNVAnfrage
        End Get
        Set(ByVal Wert As String)
            strKNVAnfrage = Wert
            objInfoForm.intAnteilKNV.Text = strKNVAnfrage
            objInfoForm.Update()
        End Set
    End Property

    Property KNVTreffer() As String
        Get
            strKNVTreffer = IIf(strKNVTreffer = Nothing, "0", strKNVTreffer)
            KNVTreffer = strKNVTreffer
            objInfoForm.intTrefferKNV.Text = strKNVTreffer
        End Get
        Set(ByVal Wert As String)
            strKNVTreffer = Wert
            objInfoForm.intTrefferKNV.Text = strKNVTreffer
            objInfoForm.Update()
        End Set
    End Property

    ''' <summary>
    ''' Same pattern for Bratavan requests.
    ''' </summary>
    Property BratavanAnfrage() As String
        Get
            strBratavanAnfrage = IIf(strBratavanAnfrage = Nothing, "0", strBratavanAnfrage)
            BratavanAnfrage = strBratavanAnfrage
            objInfoForm.intAnteilBratavan.Text = strBratavanAnfrage
        End Get
        Set(ByVal Wert As String)
            strBratavanAnfrage = Wert
            objInfoForm.intAnteilBratavan.Text = strBratavanAnfrage
            objInfoForm.Update()
        End Set
    End Property

    Property BratavanTreffer() As String
        Get
            strBratavanTreffer = IIf(strBratavanTreffer = Nothing, "0", strBratavanTreffer)
            BratavanTreffer = strBratavanTreffer
            objInfoForm.intTrefferBratavan.Text = strBratavanTreffer
        End Get
        Set(ByVal Wert As String)
            strBratavanTreffer = Wert
            objInfoForm.intTrefferBratavan.Text = strBratavanTreffer
            objInfoForm.Update()
        End Set
    End Property

    Public Function getVersion() As String
        ' The running application's product version, as reported by Application.ProductVersion.
        Return Application.ProductVersion
    End Function

    Public Sub disableNotifyIcon()
        ' Unlike Quit, this is not wrapped in a Try.
        objInfoForm.NotifyIcon1.Visible = False
    End Sub

#End Region

#Region "Quellen einzeln"
    ''' <summary>
    ''' A catalogue source set up by the first row of its table for this installation (ProgID), with
    ''' DBAktiv telling whether its connection opened; Nothing when the source has no row.
    ''' </summary>
    Private Function Quelle(obj As clsBaseLiBraSArtikelImport, Tabelle As String) As clsBaseLiBraSArtikelImport
        Try
            ' Tabelle is concatenated into the SQL, so it takes the fixed table names passed by
            ' the get*Object methods.
            Dim ds As DataSet = OpenRecordset("SELECT * FROM " & Tabelle & " WHERE ProgID='" & Replace(ProgID, "'", "''") & "' ORDER BY SortID")
            If ds.Tables(0).Rows.Count = 0 Then Return Nothing
            ' Only the first row by SortID configures the object; any further rows are ignored.
            Dim r As DataRow = ds.Tables(0).Rows(0)
            obj.ProgID = ProgID
            obj.LieferantNr = r.Item("Lieferantnr")
            obj.CDDB = r.Item("CDDB").ToString
            obj.WebLogin = r.Item("login").ToString
            obj.WebPwd = r.Item("pwd").ToString
            ' The database is opened here and stays open on the returned object; DBAktiv records
            ' whether the open succeeded.
            obj.DBAktiv = obj.OpenDatabase()
            Return obj
        Catch ex As Exception
            ' Any exception, for example a column missing from that table, yields Nothing, the
            ' same as a table without rows.
            Return Nothing
        End Try
    End Function

    Public Function getUmbreitObject() As clsUmbreitAPI
        Return Quelle(New clsUmbreitAPI, "Artikel_Umbreit_Biblio")
    End Function

    Public Function getKNVObject() As clsZeitfrachtAPI
        ' The KNV settings table configures a clsZeitfrachtAPI here; Quelle does not read the vkn
        ' column.
        Return Quelle(New clsZeitfrachtAPI, "Artikel_KNV_Biblio")
    End Function

    Public Function getVlbObject() As clsVLBAPI
        Return Quelle(New clsVLBAPI, "Artikel_VLB_Biblio")
    End Function

    ''' <summary>Könemann (isKoe) or Bratavan, through the catalogue interface both use.</summary>
    Public Function getKoeBratavanObject(isKoe As Boolean) As clsBaseLiBraSArtikelImport
        ' Both choices build a clsLIBRIKOEAPI; isKoe only picks which settings table supplies its
        ' values.
        Return Quelle(New clsLIBRIKOEAPI, If(isKoe, "Artikel_KOE_Biblio", "Artikel_Bratavan_Biblio"))
    End Function

    Public Function getBuchbutlerObject() As clsBuchButlerAPI
        ' Configured from Artikel_Buchbutler_Biblio, a source that SEARCH_ISBN and the batch do
        ' not dispatch to.
        Return Quelle(New clsBuchButlerAPI, "Artikel_Buchbutler_Biblio")
    End Function

    ''' <summary>Closes the connection to the LiBraS database.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only closes the connection. The SqlConnection object is kept, and the objCon getter
        ' would reopen it if the object were used after Dispose.
        If _objCon IsNot Nothing Then _objCon.Close()
    End Sub
#End Region

End Class 'End Klasse clsCDBib
