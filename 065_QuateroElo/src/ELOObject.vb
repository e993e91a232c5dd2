Imports quatero.elo.ELO

''' <summary>
''' Wraps the client automation object. Constructing an instance starts the client if needed and
''' creates the COM object; Login is a separate step. Each wrapper writes the client's numeric
''' return code to the log with a German description and usually maps it to a Boolean, or to an
''' Integer where 0 stands for failure.
''' </summary>
Public Class ELOObject

    ''' <summary>
    ''' Passed to the client as its integer position (0, 1, 2), so the order of the members
    ''' determines the value sent.
    ''' </summary>
    Public Enum TypeELO_SetObjAttribType

        beliebiges_Textfeld

        Datumsfeld

        nummerisches_Feld

    End Enum

    ''' <summary>
    ''' Sent through CInt in GetTreePath: Kurzbezeichnung = 0, ObjectId = 1. Reordering changes the
    ''' mode the client receives.
    ''' </summary>
    Public Enum TypeGetTreePathMode

        Kurzbezeichnung

        ObjectId

    End Enum

    ''' <summary>
    ''' Logout maps each member to a literal option name, so only the names in that method reach the
    ''' client.
    ''' </summary>
    Public Enum LogoutOption

        LOGOUT

        LOGOUTNOQUIT

    End Enum

    ''' <summary>
    ''' Passed as its integer value to the client's SelectView, so the order fixes the view IDs:
    ''' Archivansicht = 1, Klemmbrett = 2, Postbox = 3, up to In_Bearbeitung = 8.
    ''' Abfrage_der_aktuellen_Ansicht = 0 is never sent as an argument; it selects the call without
    ''' one.
    ''' </summary>
    Public Enum View

        Abfrage_der_aktuellen_Ansicht

        Archivansicht

        Klemmbrett

        Postbox

        Recherche

        Wiedervorlage

        Nachrichten

        Akten

        In_Bearbeitung

    End Enum

    ''' <summary>
    ''' ClickOn maps each member to the component name of the same spelling. If a member is added
    ''' here but not to that Select, the client is never called, the code stays 0, it is logged as
    ''' unknown, and False is returned.
    ''' </summary>
    Public Enum ClickOnOption

        BtStartSearch

        BtTreePost

        mmMultiScan

        mmScanPage

        PlpTreePost

        PostCollapse

        PostDirectAppend

        PostExpand

        PostScan

        PostSelScan

        SelPagesize

        SelScanner

    End Enum

    ''' <summary>
    ''' Late-bound COM automation object. Every member call on it is resolved at run time, so a
    ''' misspelled member or a wrong argument count fails only when that call runs. Where a method
    ''' has an On Error handler, such a failure is caught there and logged.
    ''' </summary>
    Private m_ELOApplication As Object
    ''' <summary>
    ''' Read once in Init and passed to GetTreePath as the path separator. The Delimiter property
    ''' replaces it for all later calls.
    ''' </summary>
    Private m_Delimiter As String

    ''' <summary>
    ''' Exists before the constructor body runs, because Init reads Version from it during
    ''' construction.
    ''' </summary>
    Private m_EloVorgaben As New ELOVorgaben

    ''' <summary>
    ''' Only starts the client and creates the COM object. No login takes place here.
    ''' </summary>
    Public Sub New()

        Init()

    End Sub

    Private Function Init() As Boolean

        ' The client is started only when no task named "Elo32" is running. The one-second pause
        ' comes before the COM object is requested below.
        If Not ELOFunktionen.TaskRun("Elo32") Then

            ' Das Objekt wScriptShell erzeugen
            Dim wScriptShell = CreateObject("WScript.Shell")

            ' ELO starten
            wScriptShell.Run("ELO32.EXE")
            ELOFunktionen.SecondsWait(1L)

        End If

        ' The version is read from the ELOVorgaben instance created by the field initializer,
        ' which runs before the constructor body. Assigning a different ELOVorgaben later does not
        ' switch the COM object. For any version other than PROFESSIONAL or OFFICE, no object is
        ' created here.
        Select Case m_EloVorgaben.Version

            Case ELO.Version.PROFESSIONAL
                ' Ein OLE-Objekt der Elo-Klasse erzeugen
                m_ELOApplication = CreateObject("ELO.Professional")

            Case ELO.Version.OFFICE
                ' Ein OLE-Objekt der Elo-Klasse erzeugen
                m_ELOApplication = CreateObject("ELO.Office")

        End Select


        ' Den aktuell in der zugehörigen ELO-Anwendung aktiven Trennzeichensatz auslesen und speichern (ohne Parameter)
        m_Delimiter = m_ELOApplication.LookupDelimiter

        ' Pending window messages on this thread are processed before the constructor returns.
        System.Windows.Forms.Application.DoEvents()

        ' Always True. New ignores this value.
        Return True

    End Function

    ''' <summary>
    ''' Einloggen in ELO und Archiv definieren.
    ''' </summary>
    ''' <returns>true=erfolgreich eingeloggt, false=Fehler beim Einloggen</returns>
    ''' <remarks></remarks>
    Public Function Login() As Boolean

        ' Login is attempted up to 10 times. Each attempt is preceded by a one-second wait and a
        ' pass over pending window messages, so a client just started by Init has about 10 seconds
        ' to accept the login.
        Dim intC As Integer : intC = 1

        Dim intBuff As Integer

        Do

            ELOFunktionen.SecondsWait(1L)

            System.Windows.Forms.Application.DoEvents()

            ' Name, password and archive are read from ELOVorgaben again on every attempt.
            intBuff = m_ELOApplication.Login(Me.ELOVorgaben.Name, Me.ELOVorgaben.Passwort, Me.ELOVorgaben.Archiv)

            ' Fehler bei Oracle-ELO-Lizenz
            If intBuff >= 0 Then Exit Do

            intC += 1

        Loop Until intC > 10

        ' Codes 0 to 255 count as a successful login and -1 as a failed one.
        Select Case intBuff

            Case -1
                Log.WriteInLogFile(intBuff & " gescheitert", Log.TypeFunction.Login)
                Return False

            Case 0 To 255
                Log.WriteInLogFile(intBuff & " ok", Log.TypeFunction.Login)
                Return True

        End Select

        Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.Login)

    End Function

    ''' <summary>
    ''' Logout aus ELO
    ''' </summary>
    ''' <param name="intType">LOGOUT leert das Klemmbrett
    ''' LOGOUTNOQUIT lässt eine evtl. im Postboxmodus aufgerufene Anwendung aktiv
    ''' </param>
    ''' <returns>true=logout, false=logout ist nicht erfolgt</returns>
    ''' <remarks></remarks>
    Public Function Logout(ByVal intType As LogoutOption) As Boolean

        Dim intBuff As Integer

        Select Case intType

            Case LogoutOption.LOGOUT
                ' Logging out goes through the client's Login call, with the option name in the
                ' user field and an empty password and archive.
                intBuff = m_ELOApplication.Login("LOGOUT", "", "")

            Case LogoutOption.LOGOUTNOQUIT
                ' Same call with the LOGOUTNOQUIT option name.
                intBuff = m_ELOApplication.Login("LOGOUTNOQUIT", "", "")

        End Select

        ' Only 1 counts as success. Every other value is logged, and the function then ends with
        ' the Boolean default False.
        If intBuff = 1 Then
            Log.WriteInLogFile(intBuff & " ok", Log.TypeFunction.Logout)
            Return True

        Else

            Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.Logout)

        End If

    End Function

    ''' <summary>
    ''' Fenster NORMAL/VOLLBILD/MINIMIERT setzen
    ''' </summary>
    ''' <param name="nWindowState">1=NORMAL 
    ''' 2=MAXIMIZE
    ''' 3=MINIMIZE</param>
    ''' <returns>true=function is called; false=an error has occurred</returns>
    ''' <remarks></remarks>
    Public Function EloWindow(ByVal nWindowState As ELO.WindowState) As Boolean

        Dim intBuff As Integer

        ' Any value other than MAXIMIZE or MINIMIZE, NORMAL included, requests the normal window
        ' state.
        Select Case nWindowState

            Case ELO.WindowState.MAXIMIZE
                intBuff = m_ELOApplication.EloWindow("MAXIMIZE")

            Case ELO.WindowState.MINIMIZE
                intBuff = m_ELOApplication.EloWindow("MINIMIZE")

            Case Else
                intBuff = m_ELOApplication.EloWindow("NORMAL")

        End Select

        ' The client returns the number of open tasks, not a status code. The function returns
        ' True whatever that number is.
        Log.WriteInLogFile(intBuff & " offene ELO-Tasks", Log.TypeFunction.EloWindow)

        Return True

    End Function

    ''' <summary>
    ''' Den aktiven ELO-Arbeitsbereich in den Vordergrund holen
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function BringToFront() As Boolean

        ' No return code is read, so the result is always True.
        m_ELOApplication.BringToFront()
        Return True

    End Function

    ''' <summary>
    ''' Anklicken einer Komponente des ELO Hauptdialogs. Es kann jede Komponente vom Typ TButton, TSpeedButton, TMenuItem, TMainMenu, TListView und TRadioButton angeklickt werden.
    ''' </summary>
    ''' <param name="intType">BtStartSearch: Starten einer Recherche
    ''' BtTreePost: Verweis von der Recherche in die Postbox
    ''' mmMultiScan: Im Men Postbischt die Funktion Mehrere Bltter einscannen aufrufen
    ''' mmScanPage: Im Men Postbischt die Funktion Blatt einscannen aufrufen
    ''' PlpTreePost: Verweis von der Postbox in die Recherche
    ''' PostCollapse: Funktion zusammenfassen in der Toolbar der Postbox aufrufen
    ''' PostDirectAppend: Funktion "sofort ablegen in..." in der Toolbar des Postbox-Menus aufrufen
    ''' PostExpand: Funktion auflsen in der Toolbar der Postbox aufrufen
    ''' PostScan: Funktion einscannen der Toolbar der Postbox aufrufen
    ''' PostSelScan: Funktion auswhlen der Toolbar der Postbox aufrufen
    ''' Pagesize: Das Groupboxelement 'Papiergr'ee selektieren
    ''' Scanner: Das Groupboxelement 'Scanner' selektieren
    ''' </param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ClickOn(ByVal intType As ClickOnOption) As Boolean

        Dim intBuff As Integer

        ' If the option has no matching Case, intBuff stays 0 and ends in the unknown branch
        ' below.
        Select Case intType

            Case ClickOnOption.BtStartSearch
                intBuff = m_ELOApplication.ClickOn("BtStartSearch")
            Case ClickOnOption.BtTreePost
                intBuff = m_ELOApplication.ClickOn("BtTreePost")
            Case ClickOnOption.mmMultiScan
                intBuff = m_ELOApplication.ClickOn("mmMultiScan")
            Case ClickOnOption.mmScanPage
                intBuff = m_ELOApplication.ClickOn("mmScanPage")
            Case ClickOnOption.PlpTreePost
                intBuff = m_ELOApplication.ClickOn("PlpTreePost")
            Case ClickOnOption.PostCollapse
                intBuff = m_ELOApplication.ClickOn("PostCollapse")
            Case ClickOnOption.PostDirectAppend
                intBuff = m_ELOApplication.ClickOn("PostDirectAppend")
            Case ClickOnOption.PostExpand
                intBuff = m_ELOApplication.ClickOn("PostExpand")
            Case ClickOnOption.PostScan
                intBuff = m_ELOApplication.ClickOn("PostScan")
            Case ClickOnOption.PostSelScan
                intBuff = m_ELOApplication.ClickOn("PostSelScan")
            Case ClickOnOption.SelPagesize
                intBuff = m_ELOApplication.ClickOn("SelPagesize")
            Case ClickOnOption.SelScanner
                intBuff = m_ELOApplication.ClickOn("SelScanner")

        End Select


        ' Only 1 counts as success. Codes -1 to -5 each have their own log text, and anything else
        ' falls through to the Boolean default False.
        Select Case intBuff

            Case -1
                Log.WriteInLogFile(intBuff & " Hauptdialog nicht aktiv", Log.TypeFunction.ClickOn)
                Return False
            Case -2
                Log.WriteInLogFile(intBuff & " Komponente nicht vorhande", Log.TypeFunction.ClickOn)
                Return False
            Case -3
                Log.WriteInLogFile(intBuff & " Komponente besitzt keine OnClick-Routine", Log.TypeFunction.ClickOn)
                Return False
            Case -4
                Log.WriteInLogFile(intBuff & " Komponententyp wird nicht unterstützt", Log.TypeFunction.ClickOn)
                Return False
            Case -5
                Log.WriteInLogFile(intBuff & " Funktion derzeit nicht aufrufbar (Dialogelement disabled)", Log.TypeFunction.ClickOn)
                Return False
            Case 1
                Log.WriteInLogFile(intBuff & " ok", Log.TypeFunction.ClickOn)
                Return True
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.ClickOn)

        End Select

    End Function

    ''' <summary>
    ''' Einscannen von Dokumenten aus der Eingangsbox. Der Scanvorgang kann ausgelöst werden über die Button 'Scannen', 'Mehrere Blätter', 'Kopieren' in der Postbox (TScanOption Mehrere_Bltter ausgenommen) und des ScanForms. Muss ein Scanner eingerichtet sein. Siehe auch EloWindow, EinfgImage, InsertImage1.
    ''' </summary>
    ''' <param name="scanOpt">siehe Enumeration ScanOption</param>
    ''' <param name="ProfilNr">auszuwählendes Scanprofil 
    ''' -1 = Das zuletzt aktive Profil wird angewählt (der Scanner wird nach dem Neustart des Com-OLE-Servers zum letzten Mal verwendetem Scanner)</param>
    ''' <returns>true=funtcion is called; false=..</returns>
    ''' <remarks></remarks>
    Public Function StartScan(ByVal scanOpt As ScanOption, ByVal profilNr As Integer) As Boolean

        Dim intBuff As Integer

        ' scanOpt is passed unconverted, so its numeric value reaches the client. A profile number
        ' of -1 selects the last active profile, as described above.
        intBuff = m_ELOApplication.StartScan(scanOpt, profilNr)

        Select Case intBuff

            Case -1
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereichaktiv", Log.TypeFunction.StartScan)
                Return False
            Case 1
                Log.WriteInLogFile(intBuff & " ok", Log.TypeFunction.StartScan)
                Return True
            Case Else
                ' Any code other than 1 or -1 is logged and ends with the default False.
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.StartScan)

        End Select

    End Function

    ''' <summary>
    ''' Alle Zeilen in der Eingangsbox deselektieren.
    ''' </summary>
    ''' <returns>true=funtcion is called; false=..</returns>
    ''' <remarks></remarks>
    Public Function UnselectAllPostBoxLines() As Boolean

        Dim intBuff As Integer

        intBuff = m_ELOApplication.UnselectAllPostBoxLines()

        Select Case intBuff

            Case -1
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereich aktiviert", Log.TypeFunction.UnselectAllPostBoxLines)
                Return False
            Case 1
                Log.WriteInLogFile(intBuff & " OK", Log.TypeFunction.UnselectAllPostBoxLines)
                Return True
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.UnselectAllPostBoxLines)

        End Select

    End Function

    ''' <summary>
    ''' Selektiert eine Zeile in der Eingangsbox.
    ''' </summary>
    ''' <param name="lineNo">die gewünschte Zeilennummer</param>
    ''' <returns>true=funtcion is called; false=..</returns>
    ''' <remarks></remarks>
    Public Function SelectPostBoxLine(ByVal lineNo As Integer) As Boolean

        ' Handler pattern used throughout: a runtime error from the COM call jumps to L1, which
        ' sets the result to False, logs the error and resumes at L0 to return it. Resume also
        ' leaves error-handling mode, so the handler stays armed.
        On Error GoTo L1

        Dim intBuff As Integer


        intBuff = m_ELOApplication.SelectPostBoxLine(lineNo)

        Select Case intBuff

            Case -2
                Log.WriteInLogFile(intBuff & " ungültige Zeilennummer", Log.TypeFunction.SelectPostBoxLine)
                Return False
            Case -1
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereich aktiviert", Log.TypeFunction.SelectPostBoxLine)
                Return False
            Case 1
                Log.WriteInLogFile(intBuff & " ok", Log.TypeFunction.SelectPostBoxLine)

                Return True
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.SelectPostBoxLine)
                Return False

        End Select

' Reached only through Resume from L1, because every branch of the Select returns first.
L0:
        Return SelectPostBoxLine
L1:
        SelectPostBoxLine = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function


    ''' <summary>
    ''' Attributfeldinhalt ändern.
    ''' </summary>
    ''' <param name="intRowNr">Attributfeldnummer:
    ''' 1-30 bei Hauptverschlagwortung
    ''' 51-80 bei Nebenverschlagwortung</param>
    ''' <param name="strRowValue">neuer Inhalt des Feldes</param>
    ''' <returns>true=funtcion is called; false=..</returns>
    ''' <remarks></remarks>
    Public Function SetObjAttrib(ByVal intRowNr As Integer, ByVal strRowValue As String) As Boolean

        On Error GoTo L1

        Dim intBuff As Integer

        intBuff = m_ELOApplication.SetObjAttrib(intRowNr, strRowValue)

        Select Case intBuff

            Case -1
                Log.WriteInLogFile(intBuff & " ungültige Zeilennummer", Log.TypeFunction.SetObjAttrib)
                Return False
            Case -2
                Log.WriteInLogFile(intBuff & " kein Schreibrecht", Log.TypeFunction.SetObjAttrib)
                Return False
            Case 1
                Log.WriteInLogFile(intBuff & " ok", Log.TypeFunction.SetObjAttrib)
                Return True
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.SetObjAttrib)
                Return False
        End Select

L0:
        Return SetObjAttrib
L1:
        SetObjAttrib = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function


    ''' <summary>
    ''' Eine Datei in die Eingangsbox übertragen und mit Standardwerten vorbesetzen. Die Datei wird aktive Postboxdatei.
    ''' </summary>
    ''' <param name="strFile">optionaler Parameter, der den Pfad einer Datei enthält. Bei neuem Eintrag ist dies die einzutragende Datei, die anderenfalls in die Postbox kopiert wird. Ist der Postboxeintrag schon verschlagwortet, so reicht es den Parameter leer zu lassen, wenn kein Image importiert werden muss.</param>
    ''' <returns>true=funtcion is called; false=..</returns>
    ''' <remarks></remarks>
    Public Function AddPostboxFile(Optional ByVal strFile As String = "") As Boolean

        On Error GoTo L1

        Dim intBuff As Integer

        ' When strFile is omitted, an empty string is still sent. That is enough when the inbox
        ' entry is already indexed and no image needs importing.
        intBuff = m_ELOApplication.AddPostboxFile(strFile)

        Select Case intBuff

            Case 1
                Log.WriteInLogFile(intBuff & " ok)", Log.TypeFunction.AddPostboxFile)
                Return True

            Case -1
                Log.WriteInLogFile(intBuff & " Fehler beim übertragen in die Postbox)", Log.TypeFunction.AddPostboxFile)
                Return False
            Case -2
                Log.WriteInLogFile(intBuff & " kein aktiver Postboxeintrag vorhanden)", Log.TypeFunction.AddPostboxFile)
                Return False
            Case -3
                Log.WriteInLogFile(intBuff & " Fehler beim Speichern)", Log.TypeFunction.AddPostboxFile)
                Return False
            Case Else
                ' Unlisted codes end with the default False.
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.Logout)

        End Select

L0:
        Return AddPostboxFile
L1:
        AddPostboxFile = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function

    ''' <summary>
    ''' Den aktiven Postboxeintrag verschlagworten und in ein elektronisches Ablagebuch übertragen. Der Postboxeintrag verschwindet aus der Postbox.
    ''' </summary>
    ''' <param name="strObjectIndex">der Pfad in das elektronische Ablagebuch. Die Einträge im Pfad sind durch das Trennzeichen dieses ELO-Mandanten und möglicherweise ein Zeichen für einen Menüaufruf voneinander getrennt. Dies liest man am Besten mit LookupDelimiter aus. Dabei wird allerdings das Trennzeichensystem umgeschaltet, sodaß es wichtig ist, es hinterher mit WriteIniString wieder umzustellen. Zumeist wird es aber ausreichen, das vorprogrammierte Trennzeichensystem 1 oder 2 zu verwenden. Dies sind:
    ''' 1='\', '^', Pfade aufsteigend sortiert
    ''' 2='\', '-', Pfade absteigend sortiert</param>
    ''' <returns>true=funtcion is called; false=..</returns>
    ''' <remarks></remarks>
    Public Function MoveToArchive(ByVal strObjectIndex As String) As Boolean

        On Error GoTo L1

        Dim intBuff As Integer

        ' The target path is logged before the call, so a failed move can be matched to its path
        ' in the log.
        Log.WriteInLogFile("Pfad=" & strObjectIndex, Log.TypeFunction.MoveToArchive)

        intBuff = m_ELOApplication.MoveToArchive(strObjectIndex)

        Select Case intBuff

            Case -3
                Log.WriteInLogFile(intBuff & " Fehler beim Übertragen aus der Postbox in das Archiv", Log.TypeFunction.MoveToArchive)
                Return False
            Case -2
                ' When the archive rejects the target as unknown (-2) and the path ends in a
                ' digit, that single character is replaced by "sonstige" and the move is tried
                ' again. For example, a path ending in "Gruppe7" is retried as "Gruppesonstige",
                ' and "Gruppe12" becomes "Gruppe1sonstige". The retried path always ends in a
                ' letter, so a second -2 takes the Else branch and returns False. The recursion
                ' therefore goes at most one level deep.
                If IsNumeric(Right(strObjectIndex, 1)) Then
                    strObjectIndex = Left(strObjectIndex, (strObjectIndex.Length - 1))
                    strObjectIndex += "sonstige"
                    ' The recursive call returns its own result, and its own log lines show the
                    ' changed path.
                    Return MoveToArchive(strObjectIndex)
                Else
                    Log.WriteInLogFile(intBuff & " unbekanntes oder fehlerhaftes Ablageziel", Log.TypeFunction.MoveToArchive)
                    Return False
                End If

            Case -1
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereich aktiv", Log.TypeFunction.MoveToArchive)
                Return False
            Case 1
                Log.WriteInLogFile(intBuff & " ok", Log.TypeFunction.MoveToArchive)
                Return True
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.MoveToArchive)
                Return False
        End Select

L0:
        Return MoveToArchive
L1:
        MoveToArchive = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function

    ''' <summary>
    ''' Die Anzahl der Einträge in der Postbox liefern.
    ''' </summary>
    ''' <returns>die Anzahl der Einträge in der Postbox; 0=an error has occurred</returns>
    ''' <remarks></remarks>
    Public Function UpdatePostbox() As Integer

        On Error GoTo L1

        Dim intBuff As Integer

        intBuff = m_ELOApplication.UpdatePostbox()

        Select Case intBuff

            ' A missing workspace and an empty inbox both return 0; only the log line tells them
            ' apart.
            Case -1
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereich aktiviert", Log.TypeFunction.UpdatePostbox)
                Return 0
            Case Is >= 0
                Log.WriteInLogFile(intBuff & " Einträge in der Postbox", Log.TypeFunction.UpdatePostbox)
                Return intBuff
            ' Any other negative code passes L0 and returns the Integer default 0.
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.UpdatePostbox)
        End Select

L0:
        Return UpdatePostbox
L1:
        UpdatePostbox = 0
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function

    ''' <summary>
    ''' Änderungen an Verschlagwortungsdaten- und feldern vornehmen. Die Verschlagwortung derjenigen Kopie des Dokumentes vornehmen, die in der relevanten Ablageposition liegt. Zu unterscheiden ist folgende Form des Aufrufes:
    ''' SetObjAttrib (Dokumenteneigenschaften), 
    ''' SetObjAttrib / UpdateObject (alter Datensatz),
    ''' SetObjAttrib / InsertObject (Neuablage).
    ''' Ausgehend von einer Indexkarte muß ein Objekt immer bei der Ablage einen Indexeintrag besitzen, ebenso braucht man auch, um den Verschlagwortungswert eines Attributfeldes im Archiv komplett zu lschen, ein CH.- Feld-Update.
    ''' </summary>
    ''' <returns>1=Neuablage; 3=done; -1=invalid table; -2=no write access; -3=no active cabinet; -4=datbase error</returns>
    ''' <remarks></remarks>
    Public Function UpdateObject() As Integer

        On Error GoTo L1

        Dim intBuff As Integer

        ' The raw client code is returned, not a Boolean. Callers check for 1 (new entry) or 3
        ' (update done).
        intBuff = m_ELOApplication.UpdateObject()

        Select Case intBuff

            Case -4
                Log.WriteInLogFile(intBuff & " Fehler beim Update in der Datenbank", Log.TypeFunction.UpdateObject)

            Case -3
                Log.WriteInLogFile(intBuff & " unbekanntes Ablageziel", Log.TypeFunction.UpdateObject)

            Case -2
                Log.WriteInLogFile(intBuff & " Fehler beim Neueintrag in die Datenbank", Log.TypeFunction.UpdateObject)


            Case -1
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereich aktiviert", Log.TypeFunction.UpdateObject)

            Case 1
                Log.WriteInLogFile(intBuff & " Neueintrag vorgenommen", Log.TypeFunction.UpdateObject)

            Case 3
                Log.WriteInLogFile(intBuff & " Update vorgenommen", Log.TypeFunction.UpdateObject)

            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.GetEntryId)

        End Select

L0:
        ' If the COM call itself fails, intBuff is still 0 when execution resumes here, so 0 is
        ' returned.
        Return intBuff
L1:
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function

    ''' <summary>
    ''' Das als aktiv hinterlegte Image gegen das mit DocFilePath übergebene ersetzen. Nach dem erfolgreichen Austausch wird das Image-Dokument im schreibgeschützten Modus geöffnet und ist als inaktiv hinterlegt. Wichtig ist, daß der Updatestatus des Imageobjektes in der DB auf aktuell steht (1). Dies gilt auch dann, wenn das alte Imageobjekt bereits als geparkt hinterlegt war (COMST_PARKED). Hat der als DocId übergebene Wert eine negative Zahl, so wird ein neues Imageobjekt eingefügt, wobei die Version angepaßt und die Daten in die Datenbank zurückgeschrieben werden. 
    ''' </summary>
    ''' <param name="DocId">Objekt-ID des Dokuments oder einer negative Zahl, wenn es sich um ein neues Dokument handelt. Vor dem Einfügen des neuen Dokuments in das Archiv sollte die Datenbank aktualisiert werden.</param>
    ''' <param name="Status">Der Statuswert, welcher in die Datenbank geschrieben werden soll. Dieser Wert sollte in der Regel COMST_CURRENT (1) sein.</param>
    ''' <param name="DocFilePath">Vollständiger Pfad und Dateiname, aus dem die Daten für das Image gelesen werden sollen, welches das aktuelle Image ersetzen soll.</param>
    ''' <returns>1=okay; -1: invalid table; -2: no write access; -3: no active cabinet; -4: datbase error; -5: copy error; -6 insert image error; -7 no or wrong arguments</returns>
    ''' <remarks></remarks>
    Public Function UpdateDocument(ByVal DocId As Integer, ByVal Status As Integer, ByVal DocFilePath As String) As Integer

        On Error GoTo L1

        Dim intBuff As Integer

        ' The raw client code is returned. 1 means success, and a negative DocId asks the client
        ' for a new image object.
        intBuff = m_ELOApplication.UpdateDocument(DocId, Status, DocFilePath)

        Select Case intBuff

            Case -6
                Log.WriteInLogFile(intBuff & " Fehler beim Eintrages des Images in die Datenbank", Log.TypeFunction.UpdateDocument)

            Case -5
                Log.WriteInLogFile(intBuff & " Fehler beim Einfügen der Imagedatei in das Archiv", Log.TypeFunction.UpdateDocument)

            Case -4
                Log.WriteInLogFile(intBuff & " Fehler beim Lesen der Dokumentendaten aus der Datenbank", Log.TypeFunction.UpdateDocument)


            Case -3
                Log.WriteInLogFile(intBuff & " DocId zeigt nicht auf ein Dokument", Log.TypeFunction.UpdateDocument)

            Case -2
                Log.WriteInLogFile(intBuff & " Schreib-Zugriff auf das Dokument verweigert", Log.TypeFunction.UpdateDocument)

            Case -1
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereich aktiviert", Log.TypeFunction.UpdateDocument)

            Case 1
                Log.WriteInLogFile(intBuff & " OK", Log.TypeFunction.UpdateDocument)

            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.UpdateDocument)

        End Select

L0:
        ' If the COM call fails, 0 is returned, since intBuff keeps its initial value.
        Return intBuff
L1:
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function

    ''' <summary>
    ''' Die Ansicht des Anwenders in den ELO-Arbeitsbereichen Postbox, Recherche und Wiedervorlage ändern. Die Darstellung im Dokumentenbereich (in der Postbox der Eingangsbox, auf der Recherche unterer Teil des Suchbereichs, in der Wiedervorlage der rechte Teil) wird von dem Wert der Konstante ViewID abhängen:
    ''' 0 = keine Ansicht (unterer Teil des Suchbereichs wird eingeklappt)
    ''' 1 = Archivansicht
    ''' 2 = Klemmbrett
    ''' 4 = Recherche
    ''' 5 = Wiedervorlage
    ''' 6 = Nachrichten; in älteren Versionen
    ''' 7 = Akten
    ''' 8 = In Bearbeitung.
    ''' </summary>
    ''' <param name="intType">0 = Abfrage der aktuellen Ansicht (wird hier nicht unterstützt)
    ''' 1 = Archivansicht
    ''' 2 = Klemmbrett
    ''' 4 = Recherche
    ''' 5 = Wiedervorlage
    ''' 6 = Nachrichten; in älteren Versionen
    ''' 7 = Akten
    ''' 8 = In Bearbeitung.</param>
    ''' <returns>immer 0</returns>
    ''' <remarks></remarks>
    Public Function SelectView(ByVal intType As View) As Byte

        On Error GoTo L2

        Dim intBuff As Integer

        Log.WriteInLogFile("Ansicht " & intType, Log.TypeFunction.SelectView)

        ' The value 0 uses the call without an argument, which queries the current view instead of
        ' setting one.
        If intType = View.Abfrage_der_aktuellen_Ansicht Then

            intBuff = m_ELOApplication.SelectView()

        Else

            intBuff = m_ELOApplication.SelectView(intType)

        End If

' Every branch returns 0, so the result says nothing about the outcome; only the log shows it.
L0:
        Select Case intBuff

            Case -2
                Log.WriteInLogFile(intBuff & " ungültiger Wert für ViewID", Log.TypeFunction.SelectView)
                Return 0

            Case -1
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereich aktiv", Log.TypeFunction.SelectView)
                Return 0

            Case 1
                Log.WriteInLogFile(intBuff & " ok", Log.TypeFunction.SelectView)
                Return 0

            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.SelectView)
                Return 0

        End Select

L1:
        Return SelectView
L2:
        SelectView = 0
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L1

    End Function

    ''' <summary>
    ''' Eine vordefinierte Verzeichnisstruktur im Archiv anlegen.
    ''' </summary>
    ''' <param name="strStruct">Verzeichnisstrukturname</param>
    ''' <param name="intStartID">Einhng-Koordinaten, derzeit noch nicht belegt, ODER Parameter Nummer einer ANTWORTPFLICHTIGEN Indexkartenabfrage, in '%123%' spitze Klammern sind zu notieren, von der dann die Einhngeposition abhngt, dann muss der Gesamtausdruck '%123%' in Hochkomma stehen, wenn ein ganzzahliges Argument (Parameternummer) erwartet wird, ohne Anfhrungszeichen notieren.</param>
    ''' <returns>true=funtcion is called; false=..</returns>
    ''' <remarks></remarks>
    Public Function CreateStructure(ByVal strStruct As String, Optional ByVal intStartID As Integer = 0) As Boolean

        On Error GoTo L1

        Dim strBuff As String

        ' The client returns a string, so the error codes are compared as text.
        strBuff = m_ELOApplication.CreateStructure(strStruct, intStartID)

        Select Case strBuff

            Case "-1"
                Log.WriteInLogFile(strBuff & " zu viele Objekte (Archivtiefe wird überschritten)", Log.TypeFunction.CreateStructure)
                Return False
            Case "-2"
                Log.WriteInLogFile(strBuff & " kein Arbeitsbereich aktiv", Log.TypeFunction.CreateStructure)
                Return False
            Case "-3"
                Log.WriteInLogFile(strBuff & " keine gültige Startposition angegeben", Log.TypeFunction.CreateStructure)
                Return False
            Case "-4"
                Log.WriteInLogFile(strBuff & " leerer Feldname", Log.TypeFunction.CreateStructure)
                Return False
            Case "-5"
                Log.WriteInLogFile(strBuff & " kein Eintrag ausgewählt", Log.TypeFunction.CreateStructure)
                Return False
            Case "-6"
                Log.WriteInLogFile(strBuff & " Recht Archiv bearbeiten fehlt", Log.TypeFunction.CreateStructure)
                Return False
            Case "-7"
                Log.WriteInLogFile(strBuff & " Anwender besitzt nicht das Recht Listen bearbeiten", Log.TypeFunction.CreateStructure)
                Return False

            ' Any string other than "-1" to "-7" counts as success and returns True.
            Case Else
                Log.WriteInLogFile(strBuff & " unbekannter Rückgabewert)", Log.TypeFunction.CreateStructure)
                Return True

        End Select

L0:
        Return CreateStructure
L1:
        CreateStructure = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function

    ''' <summary>
    ''' Die Nummer einer Maske ermitteln. Für das Lesen einer Maske muß zuerst festgestellt werden, welche Nummer die angezeigte Karte im Katalog besitzt (LookupMaskName). 
    ''' </summary>
    ''' <param name="strMaskName">Maskenname</param>
    ''' <returns>>0=MaskenID, 0=an error has occurred</returns>
    ''' <remarks></remarks>
    Public Function LookupMaskName(ByVal strMaskName As String) As Integer

        On Error GoTo L1

        Dim intBuff As Integer

        intBuff = m_ELOApplication.LookupMaskName(strMaskName)

        Select Case intBuff

            ' A mask ID of 0 and every failure both return 0, so 0 cannot serve as a found ID.
            Case Is >= 0
                Log.WriteInLogFile(intBuff & " MaskenID", Log.TypeFunction.LookupMaskName)
                Return intBuff
            Case -1
                Log.WriteInLogFile(intBuff & " Maske nicht gefunden", Log.TypeFunction.LookupMaskName)
                Return 0
            Case -2
                Log.WriteInLogFile(intBuff & " kein Maskenname angegeben", Log.TypeFunction.LookupMaskName)
                Return 0
            Case -3
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereich aktiv", Log.TypeFunction.LookupMaskName)
                Return 0
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.LookupMaskName)
                Return 0
        End Select

L0:
        Return LookupMaskName
L1:
        LookupMaskName = 0
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function

    ''' <summary>
    ''' Die wichtigsten Eigenschaften einer Maske zum aktuellen Objekt ermitteln. Sie behandelt Verschlagwortungs-(CL, AD_MASKID), Objektversions-(CP, VIEWED_MASK_ID) und Listenmasken (CM, LIST_MASK_ID).
    ''' </summary>
    ''' <param name="intMaskNr">Maskennummer</param>
    ''' <returns>true=funtcion is called; false=..</returns>
    ''' <remarks></remarks>
    Public Function ReadObjMask(ByVal intMaskNr As Integer) As Boolean

        On Error GoTo L1

        Dim intBuff As Integer

        ' The mask number is passed unchanged. -2 means the client rejected it.
        intBuff = m_ELOApplication.ReadObjMask(intMaskNr)

        Select Case intBuff

            Case -3
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereich aktiv", Log.TypeFunction.ReadObjMask)
                Return False
            Case -2
                Log.WriteInLogFile(intBuff & " ungültiger Wert für die Maskennummer", Log.TypeFunction.ReadObjMask)
                Return False
            Case -1
                Log.WriteInLogFile(intBuff & " Fehler beim Lesen der Datenbank", Log.TypeFunction.ReadObjMask)
                Return False
            Case 1
                Log.WriteInLogFile(intBuff & " ok", Log.TypeFunction.ReadObjMask)
                Return True
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.ReadObjMask)
                Return False

        End Select

L0:
        Return ReadObjMask
L1:
        ReadObjMask = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function


    ''' <summary>
    ''' Feldnamen in das Attributfeld eintragen. Man wählt das Attributfeld bereits mit SetObjAttrib an, dies wird überschrieben. Ohne weitere Sperre - wie ScAttrCh bei ELODDE - erfolgt ein sofortiger Schreibzugriff auf die Datenbank.
    ''' </summary>
    ''' <param name="intRowNr">Attributfeldnummer:
    ''' 1-30 bei Hauptverschlagwortung
    ''' 51-80 bei Nebenverschlagwortung</param>
    ''' <param name="strRowValue">der zu schreibende Feldnamen
    ''' </param>
    ''' <returns>true=funtcion is called; false=..</returns>
    ''' <remarks></remarks>
    Public Function SetObjAttribName(ByVal intRowNr As Integer, ByVal strRowValue As String) As Boolean

        On Error GoTo L1

        Dim intBuff As Integer

        intBuff = m_ELOApplication.SetObjAttribName(intRowNr, strRowValue)

        Select Case intBuff

            Case -1
                Log.WriteInLogFile(intBuff & " ungültige Zeilennummer", Log.TypeFunction.SetObjAttribName)
                Return False
            Case -2
                Log.WriteInLogFile(intBuff & " kein Schreibrecht", Log.TypeFunction.SetObjAttribName)
                Return False
            Case 1
                Log.WriteInLogFile(intBuff & " ok", Log.TypeFunction.SetObjAttribName)
                Return True
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.SetObjAttribName)
                Return False
        End Select

L0:
        Return SetObjAttribName
L1:
        SetObjAttribName = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function

    ''' <summary>
    ''' Schlüssel in das Attributfeld eintragen. Man wählt das Attributfeld bereits mit SetObjAttrib an, dies wird überschrieben. Ohne weitere Sperre - wie Schlüsselcheck bei ELODDE - erfolgt ein sofortiger Schreibzugriff auf die Datenbank.
    ''' </summary>
    ''' <param name="intRowNr">Attributfeldnummer:
    ''' 1-30 bei Hauptverschlagwortung
    ''' 51-80 bei Nebenverschlagwortung</param>
    ''' <param name="strRowValue">der zu schreibende Feldname</param>
    ''' <returns>true=funtcion is called; false=..</returns>
    ''' <remarks></remarks>
    Public Function SetObjAttribKey(ByVal intRowNr As Integer, ByVal strRowValue As String) As Boolean

        On Error GoTo L1

        Dim intBuff As Integer

        intBuff = m_ELOApplication.SetObjAttribKey(intRowNr, strRowValue)

        Select Case intBuff

            Case -1
                Log.WriteInLogFile(intBuff & " ungültige Zeilennummer", Log.TypeFunction.SetObjAttribKey)
                Return False
            Case -2
                Log.WriteInLogFile(intBuff & " kein Schreibrecht", Log.TypeFunction.SetObjAttribKey)
                Return False
            Case 1
                Log.WriteInLogFile(intBuff & " ok", Log.TypeFunction.SetObjAttribKey)
                Return True
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.SetObjAttribKey)
                Return False
        End Select

L0:
        Return SetObjAttribKey
L1:
        SetObjAttribKey = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function


    ''' <summary>
    ''' Den maximalen Feldmulitiplikator eintragen. Normalerweise wird die maximale Feldmultiplizit aus der Erfassungsmaske gelesen. Mit SetObjAttribMax wird die maximale Multiplizitt ohne Erfassungsmaskenbindung gesetzt. Sie entspricht der damaligen Eigenschaft Feldlnge. Mit der Multiplizitt kann ein Pflichtfeld definiert werden. Verlangt man 1 Multiplikator, liegt also Min=Max=1, so ist das Feld ein Pflichtfeld.
    ''' </summary>
    ''' <param name="intRowNr">Attributfeldnummer:
    ''' 1-30 bei Hauptverschlagwortung
    ''' 51-80 bei Nebenverschlagwortung</param>
    ''' <param name="intRowValue">0 bis 4, Setzen der maximalen Feldmultiplikatorzahl
    ''' </param>
    ''' <returns>true=funtcion is called; false=..</returns>
    ''' <remarks></remarks>
    Public Function SetObjAttribMax(ByVal intRowNr As Integer, Optional ByVal intRowValue As Integer = 0) As Boolean

        On Error GoTo L1

        Dim intBuff As Integer

        ' When intRowValue is omitted, 0 is sent.
        intBuff = m_ELOApplication.SetObjAttribMax(intRowNr, intRowValue)

        Select Case intBuff

            Case -1
                Log.WriteInLogFile(intBuff & " ungültige Zeilennummer", Log.TypeFunction.SetObjAttribMax)
                Return False
            Case -2
                Log.WriteInLogFile(intBuff & " kein Schreibrecht", Log.TypeFunction.SetObjAttribMax)
                Return False
            Case 1
                Log.WriteInLogFile(intBuff & " ok", Log.TypeFunction.SetObjAttribMax)
                Return True
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.SetObjAttribMax)
                Return False
        End Select

L0:
        Return SetObjAttribMax
L1:
        SetObjAttribMax = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0
        
    End Function

    ''' <summary>
    ''' Den minimalen Feldmulitiplikator eintragen. Normalerweise wird die maximale Feldmultiplizit aus der Erfassungsmaske gelesen. Mit SetObjAttribMin wird die maximale Multiplizitt ohne Erfassungsmaskenbindung gesetzt. Sie entspricht der damaligen Eigenschaft Feldlnge. Mit der Multiplizitt kann ein Pflichtfeld definiert werden. Verlangt man 1 Multiplikator, liegt also Min=Max=1, so ist das Feld ein Pflichtfeld.
    ''' </summary>
    ''' <param name="intRowNr">Attributfeldnummer:
    ''' 1-30 bei Hauptverschlagwortung
    ''' 51-80 bei Nebenverschlagwortung</param>
    ''' <param name="intRowValue">0 bis 4, Setzen der maximalen Feldmultiplikatorzahl
    ''' </param>
    ''' <returns>true=funtcion is called; false=..</returns>
    ''' <remarks></remarks>
    Public Function SetObjAttribMin(ByVal intRowNr As Integer, Optional ByVal intRowValue As Integer = 0) As Boolean

        On Error GoTo L1

        Dim intBuff As Integer

        ' When intRowValue is omitted, 0 is sent.
        intBuff = m_ELOApplication.SetObjAttribMin(intRowNr, intRowValue)

        Select Case intBuff

            Case -1
                Log.WriteInLogFile(intBuff & " ungültige Zeilennummer", Log.TypeFunction.SetObjAttribMin)
                Return False
            Case -2
                Log.WriteInLogFile(intBuff & " kein Schreibrecht", Log.TypeFunction.SetObjAttribMin)
                Return False
            Case 1
                Log.WriteInLogFile(intBuff & " ok", Log.TypeFunction.SetObjAttribMin)
                Return True
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.SetObjAttribMin)
                Return False
        End Select

L0:
        Return SetObjAttribMin
L1:
        SetObjAttribMin = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function


    ''' <summary>
    ''' Datentyp eines Attributfeldes ändern. Es können diese Typen gewählt werden:
    ''' 0=Alle, 
    ''' 1 = nur Buchstaben und Zahlen, 
    ''' 2 = nur Buchstaben (=Kurzbezeichnung), 
    ''' 3 = nur Zahlen. 
    ''' Bei diesen Angaben werden auch die Verschlagwortungsfelder automatisch geschaltet, so daß immer gelten, daß ein NUM-Feld auch ein Weisung-Feld und ein CHAR-Feld auch ein Set/Get-Feld ist. Dies bedeutet aber nicht, daß die Weisungs- resp. Set/Get-Funktion mit Tastatur oder Programmaufrichtigkeit auch ausgefhrt wird; nur mit der Maus geschieht dies
    ''' </summary>
    ''' <param name="intRowNr">Attributfeldnummer:
    ''' 1-30 bei Hauptverschlagwortung
    ''' 51-80 bei Nebenverschlagwortung</param>
    ''' <param name="intRowValue">0=Alles;1=Buchstabe und Zahlen;2=Buchstaben;3=Zahlen
    ''' </param>
    ''' <returns>true=funtcion is called; false=..</returns>
    ''' <remarks></remarks>
    Public Function SetObjAttribType(ByVal intRowNr As Integer, ByVal intRowValue As TypeELO_SetObjAttribType) As Boolean

        On Error GoTo L1

        Dim intBuff As Integer

        ' The enum goes to the client as its integer position (0, 1, 2).
        intBuff = m_ELOApplication.SetObjAttribType(intRowNr, intRowValue)

        Select Case intBuff

            Case -1
                Log.WriteInLogFile(intBuff & " ungültige Zeilennummer", Log.TypeFunction.SetObjAttribType)
                Return False
            Case -2
                Log.WriteInLogFile(intBuff & " kein Schreibrecht", Log.TypeFunction.SetObjAttribType)
                Return False
            Case 1
                Log.WriteInLogFile(intBuff & " ok", Log.TypeFunction.SetObjAttribType)
                Return True
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.SetObjAttribType)
                Return False
        End Select

L0:
        Return SetObjAttribType
L1:
        SetObjAttribType = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function



    ''' <summary>
    ''' Die Daten der Maske zum aktuellen Objekt schreiben. Sie behandelt Verschlagwortungs-(CL, AD_MASKID), Objektversions-(CP, VIEWED_MASK_ID) und Listenmasken (CM, LIST_MASK_ID). Sie überprüft auch, ob es genügend Felder gibt, um die Objektvariablen korrekt abzulegen. Sie legt in jedem Fall in das ursprüngliche Feld 'Mustername' das Objekt ab. Eine Hyperlink kann aber mit der Maske immer erst nach dem Speichern und Neuladen gesetzt werden; und zum Lesen kann das Dokument nur real geöffnet werden.
    ''' </summary>
    ''' <returns>true=funtcion is called; false=..</returns>
    ''' <remarks></remarks>
    Public Function WriteObjMask() As Boolean

        On Error GoTo L1

        Dim intBuff As Integer

        ' Takes no mask number. It writes the mask that the client currently holds for the active
        ' object.
        intBuff = m_ELOApplication.WriteObjMask()

        Select Case intBuff

            Case -3
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereich aktiv", Log.TypeFunction.WriteObjMask)
                Return False
            Case -2
                Log.WriteInLogFile(intBuff & " ungültiger Wert für die Maskennummer", Log.TypeFunction.WriteObjMask)
                Return False
            Case -1
                Log.WriteInLogFile(intBuff & " Fehler beim Lesen der Datenbank", Log.TypeFunction.WriteObjMask)
                Return False
            Case 1
                Log.WriteInLogFile(intBuff & " ok", Log.TypeFunction.WriteObjMask)
                Return True
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.WriteObjMask)
                Return False

        End Select

L0:
        Return WriteObjMask
L1:
        WriteObjMask = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function

    ''' <summary>
    ''' Soll ein neues Dokument verschlagwortet werden, muss zuerst ein neuer, leerer Eintrag in der Datenbank erzeugt werden. Soll bereits verschlagwortetes Dokument gelesen werden, sind viele Daten zu extrahieren. Sie werden zum Script geleitet. Im Zweifelsfalle sollte dieser Befehl immer dann benutzt werden, sobald die Objektnummer klar ist. Die letzte Maske ist meistens die Verschlagwortungsmaske (OBJ_MASK_NO). (Es kann auch vorkommen, daß ein Neuerfassungsdialog aufgerufen werden soll (OBJ_MASK_NO gleich 0), cf. Tastaturbelegung (*ELO.INI). Ohne Argumente ist die neue Maskenart mit #MKTY angegeben (beide sehr lang), mit Argument die #MKNR). 
    ''' </summary>
    ''' <param name="intObjectID">Objektnummer; in Art und System eindeutig, innerhalb einer Archivdatei rein numerisch</param>
    ''' <param name="intObjectType">ObjektTyp:
    ''' Dieser Parameter ist optional, Werte:
    ''' CA = 1 (Dokument), 
    ''' CI = 2 (Index des Dokuments), 
    ''' CS = 3 ("nachfragende" Verschlagwortungsmaske, Ergänzen zu einem Dokument).
    ''' </param>
    ''' <param name="intMaskNo">Maskennummer der erzeugenden Maske (optional). Ist die MaskenNr belegt, wird eine spezifische Maske mit dem Namen des ersten Parameters erzeugt (LookupMasName). Ist sie unbelegt (oder 0 für CL, AD_MASKID, VIEWED_MASK_ID, LIST_MASK_ID), es wird die Maskennamenbelegung geprüft und entweder zu Zustand b) gewechselt oder die letzte Maske genommen.</param>
    ''' <param name="blnWaitForPostBox">wenn blnWaitForPostBox positiv, dann wird auf einen Postboxeintrag gewartet, wenn die Postbox leer ist
    '''</param>
    ''' <returns>1= neuer, leere Eintrag steht zur Verfügung; 2=bestehenden Eintrag aus der Datenbank gelesen; 3=bestehenden, selektierten Postboxeintrag gelesen; 4=bestehenden, nicht selektierten Postboxeintrag gelesen; 5=bestehenden, gelöschten aber noch nicht dauerhaft entfernten Eintrag gelesen; -1=unbekannter Maskentyp; -2=Fehler beim Lesen des Eintrags; -3=kein Arbeitsbereich aktiv; -4=kein Postboxpfad gefunden; -5=der Postboxeintrag besitzt noch keine Verschlagwortung und ist nicht selektiert; -6=Postboxeintrag nicht gefunden; -7=der Postboxeintrag besitzt noch keine Verschlagwortung und ist selektiert; -8=kein Leserecht</returns>
    ''' <remarks></remarks>
    Public Function PrepareObject(ByVal intObjectID As Integer, ByVal intObjectType As Integer, ByVal intMaskNo As Integer, Optional ByVal blnWaitForPostBox As Boolean = False) As Integer

        ' Both a runtime error and an unlisted return code end at L0 and return 0, which is not
        ' one of the client's documented codes.
        On Error GoTo L0

        Dim intBuff As Integer
        ' Polling rule: when blnWaitForPostBox is set and the inbox stays empty, the count is
        ' requested up to 11 times with one second of sleep after each empty answer, so the wait
        ' lasts about 11 seconds at most. Without the flag the count is requested once.
        ' Thread.Sleep blocks this thread without processing window messages, unlike the waits in
        ' Login.
        Dim intC As Integer : intC = 0

        Do

            intBuff = m_ELOApplication.UpdatePostbox()
            Log.WriteInLogFile("UpdatePostbox:intBuff=" & intBuff, Log.TypeFunction.Log)

            If intBuff > 0 Then Exit Do

            If Not blnWaitForPostBox Then Exit Do

            Threading.Thread.Sleep(1000)

            intC += 1

        Loop Until intC > 10

        ' PrepareObject is called after the loop whether or not the inbox has filled. Its
        ' documented codes are returned unchanged.
        intBuff = m_ELOApplication.PrepareObject(intObjectID, intObjectType, intMaskNo)

        Select Case intBuff

            Case -1
                Log.WriteInLogFile(intBuff & " unbekannter Maskentyp", Log.TypeFunction.PrepareObjectEx)
                Return -1
            Case -2
                Log.WriteInLogFile(intBuff & " Fehler beim Lesen des Eintrags", Log.TypeFunction.PrepareObjectEx)
                Return -2
            Case -3
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereich aktiv", Log.TypeFunction.PrepareObjectEx)
                Return -3
            Case -4
                Log.WriteInLogFile(intBuff & " kein Postboxpfad gefunden", Log.TypeFunction.PrepareObjectEx)
                Return -4
            Case -5
                Log.WriteInLogFile(intBuff & " der Postboxeintrag besitzt noch keine Verschlagwortung und ist nicht selektiert", Log.TypeFunction.PrepareObjectEx)
                Return -5
            Case -6
                Log.WriteInLogFile(intBuff & " Postboxeintrag nicht gefunden", Log.TypeFunction.PrepareObjectEx)
                Return -6
            Case -7
                Log.WriteInLogFile(intBuff & " der Postboxeintrag besitzt noch keine Verschlagwortung und ist selektiert", Log.TypeFunction.PrepareObjectEx)
                Return -7
            Case -8
                Log.WriteInLogFile(intBuff & " kein Leserecht", Log.TypeFunction.PrepareObjectEx)
                Return -8
            Case 1
                Log.WriteInLogFile(intBuff & " neuer, leere Eintrag steht zur Verfügung", Log.TypeFunction.PrepareObjectEx)
                Return 1
            Case 2
                Log.WriteInLogFile(intBuff & " bestehenden Eintrag aus der Datenbank gelesen", Log.TypeFunction.PrepareObjectEx)
                Return 2
            Case 3
                Log.WriteInLogFile(intBuff & " bestehenden, selektierten Postboxeintrag gelesen", Log.TypeFunction.PrepareObjectEx)
                Return 3
            Case 4
                Log.WriteInLogFile(intBuff & " bestehenden, nicht selektierten Postboxeintrag gelesen", Log.TypeFunction.PrepareObjectEx)
                Return 4
            Case 5
                Log.WriteInLogFile(intBuff & " bestehenden, gelöschten aber noch nicht dauerhaft entfernten Eintrag gelesen", Log.TypeFunction.PrepareObjectEx)
                Return 5

            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.PrepareObjectEx)

        End Select

L0:
        Return 0

    End Function

    ''' <summary>
    ''' Soll ein neues Dokument verschlagwortet werden, muss zuerst ein neuer, leerer Eintrag in der Datenbank erzeugt werden. Soll bereits verschlagwortetes Dokument gelesen werden, sind viele Daten zu extrahieren. Sie werden zum Script geleitet. Im Zweifelsfalle sollte dieser Befehl immer dann benutzt werden, sobald die Objektnummer klar ist. Die letzte Maske ist meistens die Verschlagwortungsmaske (OBJ_MASK_NO). (Es kann auch vorkommen, daß ein Neuerfassungsdialog aufgerufen werden soll (OBJ_MASK_NO gleich 0), cf. Tastaturbelegung (*ELO.INI). Ohne Argumente ist die neue Maskenart mit #MKTY angegeben (beide sehr lang), mit Argument die #MKNR). 
    ''' </summary>
    ''' <param name="intObjectID">Objektnummer; in Art und System eindeutig, innerhalb einer Archivdatei rein numerisch</param>
    ''' <param name="intObjectType">ObjektTyp:
    ''' Dieser Parameter ist optional, Werte:
    ''' CA = 1 (Dokument), 
    ''' CI = 2 (Index des Dokuments), 
    ''' CS = 3 ("nachfragende" Verschlagwortungsmaske, Ergänzen zu einem Dokument).
    ''' </param>
    ''' <param name="intMaskNo">Maskennummer der erzeugenden Maske (optional). Ist die MaskenNr belegt, wird eine spezifische Maske mit dem Namen des ersten Parameters erzeugt (LookupMasName). Ist sie unbelegt (oder 0 für CL, AD_MASKID, VIEWED_MASK_ID, LIST_MASK_ID), es wird die Maskennamenbelegung geprüft und entweder zu Zustand b) gewechselt oder die letzte Maske genommen.</param>
    ''' <param name="blnWaitForPostBox">wenn blnWaitForPostBox positiv, dann wird auf einen Postboxeintrag gewartet, wenn die Postbox leer ist
    '''</param>
    ''' <returns>1= neuer, leere Eintrag steht zur Verfügung; 2=bestehenden Eintrag aus der Datenbank gelesen; 3=bestehenden, selektierten Postboxeintrag gelesen; 4=bestehenden, nicht selektierten Postboxeintrag gelesen; 5=bestehenden, gelöschten aber noch nicht dauerhaft entfernten Eintrag gelesen; -1=unbekannter Maskentyp; -2=Fehler beim Lesen des Eintrags; -3=kein Arbeitsbereich aktiv; -4=kein Postboxpfad gefunden; -5=der Postboxeintrag besitzt noch keine Verschlagwortung und ist nicht selektiert; -6=Postboxeintrag nicht gefunden; -7=der Postboxeintrag besitzt noch keine Verschlagwortung und ist selektiert; -8=kein Leserecht</returns>
    ''' <remarks></remarks>
    Public Function PrepareObjectEx(ByVal intObjectID As Integer, ByVal intObjectType As Integer, ByVal intMaskNo As Integer, Optional ByVal blnWaitForPostBox As Boolean = False) As Integer

        On Error GoTo L1

        Dim intBuff As Integer
        ' Same polling rule as PrepareObject: at most 11 count requests, one second apart, and
        ' only when blnWaitForPostBox is set.
        Dim intC As Integer : intC = 0

        Do

            intBuff = m_ELOApplication.UpdatePostbox()
            Log.WriteInLogFile("UpdatePostbox:intBuff=" & intBuff, Log.TypeFunction.Log)

            If intBuff > 0 Then Exit Do

            If Not blnWaitForPostBox Then Exit Do

            Threading.Thread.Sleep(1000)

            intC += 1

        Loop Until intC > 10

        ' Called even if the inbox is still empty after the wait. An unlisted code returns 0, and
        ' a runtime error goes to L1, which also yields 0.
        intBuff = m_ELOApplication.PrepareObjectEx(intObjectID, intObjectType, intMaskNo)

        Select Case intBuff

            Case -1
                Log.WriteInLogFile(intBuff & " unbekannter Maskentyp", Log.TypeFunction.PrepareObjectEx)
                Return -1
            Case -2
                Log.WriteInLogFile(intBuff & " Fehler beim Lesen des Eintrags", Log.TypeFunction.PrepareObjectEx)
                Return -2
            Case -3
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereich aktiv", Log.TypeFunction.PrepareObjectEx)
                Return -3
            Case -4
                Log.WriteInLogFile(intBuff & " kein Postboxpfad gefunden", Log.TypeFunction.PrepareObjectEx)
                Return -4
            Case -5
                Log.WriteInLogFile(intBuff & " der Postboxeintrag besitzt noch keine Verschlagwortung und ist nicht selektiert", Log.TypeFunction.PrepareObjectEx)
                Return -5
            Case -6
                Log.WriteInLogFile(intBuff & " Postboxeintrag nicht gefunden", Log.TypeFunction.PrepareObjectEx)
                Return -6
            Case -7
                Log.WriteInLogFile(intBuff & " der Postboxeintrag besitzt noch keine Verschlagwortung und ist selektiert", Log.TypeFunction.PrepareObjectEx)
                Return -7
            Case -8
                Log.WriteInLogFile(intBuff & " kein Leserecht", Log.TypeFunction.PrepareObjectEx)
                Return -8
            Case 1
                Log.WriteInLogFile(intBuff & " neuer, leere Eintrag steht zur Verfügung", Log.TypeFunction.PrepareObjectEx)
                Return 1
            Case 2
                Log.WriteInLogFile(intBuff & " bestehenden Eintrag aus der Datenbank gelesen", Log.TypeFunction.PrepareObjectEx)
                Return 2
            Case 3
                Log.WriteInLogFile(intBuff & " bestehenden, selektierten Postboxeintrag gelesen", Log.TypeFunction.PrepareObjectEx)
                Return 3
            Case 4
                Log.WriteInLogFile(intBuff & " bestehenden, nicht selektierten Postboxeintrag gelesen", Log.TypeFunction.PrepareObjectEx)
                Return 4
            Case 5
                Log.WriteInLogFile(intBuff & " bestehenden, gelöschten aber noch nicht dauerhaft entfernten Eintrag gelesen", Log.TypeFunction.PrepareObjectEx)
                Return 5

            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.PrepareObjectEx)
                Return 0

        End Select

L0:
        Return PrepareObjectEx
L1:
        PrepareObjectEx = 0
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function


    ''' <summary>
    ''' Selects every inbox line. 1 means success, -1 means no workspace is active, and a runtime
    ''' error returns False.
    ''' </summary>
    Public Function SelectAllPostBoxLines() As Boolean

        On Error GoTo L3

        Dim intBuff As Integer

        intBuff = m_ELOApplication.SelectAllPostBoxLines()

        Select Case intBuff

            Case -1
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereich aktiviert", Log.TypeFunction.SelectAllPostBoxLines)
                Return False
            Case 1
                Log.WriteInLogFile(intBuff & " ok", Log.TypeFunction.SelectAllPostBoxLines)
                Return True
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.PostBoxLineSelected)
                Return False
        End Select

L2:
        Return SelectAllPostBoxLines
L3:
        SelectAllPostBoxLines = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L2

    End Function

    ''' <summary>
    ''' Die Recherche mit dem Inhalt der im Suchbereich der Recherche befindlichen Indexkarte durchführen.
    ''' </summary>
    ''' <returns>Anzahl gefundener Einträge; 0=an error has occurred
    ''' </returns>
    ''' <remarks></remarks>
    Public Function DoSearch() As Integer

        On Error GoTo L1

        Dim intBuff As Integer

        ' Searches with the index card currently in the search area.
        intBuff = m_ELOApplication.DoSearch()

        Select Case intBuff

            ' Zero hits and a failure both return 0; only the log line tells them apart.
            Case Is >= 0
                Log.WriteInLogFile(intBuff & " gefundene Einträge", Log.TypeFunction.DoSearch)
                Return intBuff
            Case -1
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereich aktiv", Log.TypeFunction.DoSearch)
                Return 0
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.DoSearch)
                Return 0

        End Select

L0:
        Return DoSearch
L1:
        DoSearch = 0
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function

    ''' <summary>
    ''' Runs a search for strValue and returns the number of hits. Zero hits, a missing workspace
    ''' and a runtime error all return 0.
    ''' </summary>
    Public Function DoSearchEx(ByVal strValue As String, ByVal blnNeueListe As Boolean) As Integer

        On Error GoTo L1

        Dim intBuff As Integer

        ' blnNeueListe is sent as 1 (True) or 0 (False).
        If blnNeueListe Then

            intBuff = m_ELOApplication.DoSearchEx(strValue, 1)

        Else

            intBuff = m_ELOApplication.DoSearchEx(strValue, 0)

        End If

        Select Case intBuff

            Case Is >= 0
                Log.WriteInLogFile(intBuff & " gefundene Einträge", Log.TypeFunction.DoSearchEx)
                Return intBuff
            Case -1
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereich aktiv", Log.TypeFunction.DoSearchEx)
                Return 0
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.DoSearchEx)
                Return 0

        End Select

L0:
        Return DoSearchEx
L1:
        DoSearchEx = 0
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function

    ''' <summary>
    ''' Eine getarnte Recherche mit dem Inhalt aus dem Suchbereich der Recherche durchführen. Man kann dies mit dem 'Untersuchen' des letzten Funktionsaufrufes vergleichen. Die generelle Auswirkung aufden ELO ist nur, daß die Hitlistenanzahl sichtbar wird. Ansonsten wird sie unsichtbar vorgenommen, weil kein Wechsel auf das Recherche-Fenster vorgenommen und auch die Hitlisteneinträge nicht sichtbar werden.
    ''' </summary>
    ''' <returns>Anzahl gefundener Einträge; 0=an error has occurred</returns>
    ''' <remarks></remarks>
    Public Function DoInvisibleSearch() As Integer

        On Error GoTo L1

        Dim intBuff As Integer

        ' Same return rule as DoSearch: the hit count, or 0 on any failure.
        intBuff = m_ELOApplication.DoInvisibleSearch()

        Select Case intBuff

            Case Is >= 0
                Log.WriteInLogFile(intBuff & " gefundene Einträge", Log.TypeFunction.DoInvisibleSearch)
                Return intBuff
            Case -1
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereich aktiv", Log.TypeFunction.DoInvisibleSearch)
                Return 0
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.DoInvisibleSearch)
                Return 0

        End Select

L0:
        Return DoInvisibleSearch
L1:
        DoInvisibleSearch = 0
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function

    ''' <summary>
    ''' Die ObjektId für eine Zeile aus der Hitliste bekommen. GetEntryId wird hier effektiv genutzt, wenn man nicht momentan selektierte Zeilen lesen will (Rcheck in einer größeren Schleife, DelCheck mitten in einer Liste). Längere Pfade in der Hitliste sollten ebenfalls hiermit gelesen werden, weil sie als Ausdruck nur 63 Buchstaben besitzen dürfen. Nach dem Funktionsaufruf steht die aktulle Recherche-Hitliste anschließend als Look Up Table zur Verfügung. In dieser steht die ObjektNr immer in Spalte 0.
    ''' </summary>
    ''' <param name="Line">die Zeilennummer der Hitliste (beginnend mit 0)
    ''' </param>
    ''' <returns>Anzahl gefundener Einträge; 0=an error has occurred</returns>
    ''' <remarks>Rowcheck, DelCheck</remarks>
    Public Function GetEntryId(ByVal Line As Integer) As Integer

        On Error GoTo L1

        Dim intBuff As Integer

        ' Line numbers start at 0. The result is an object ID, so an ID of 0 and a failure both
        ' return 0.
        intBuff = m_ELOApplication.GetEntryId(Line)

        Select Case intBuff

            Case Is >= 0
                Log.WriteInLogFile(intBuff & " gefundene Einträge", Log.TypeFunction.GetEntryId)
                Return intBuff
            Case -1
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereich aktiv", Log.TypeFunction.GetEntryId)
                Return 0
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.GetEntryId)
                Return 0

        End Select

L0:
        Return GetEntryId
L1:
        GetEntryId = 0
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function

    ''' <summary>
    ''' Öffnet das ELO-Dokument mit der angegebenen ObjektId. Anschließend kann davon schon mit Hilfe der ObjektEigenschaften die KurzBezeichnung oder der Pfad ermittelt werden.
    ''' </summary>
    ''' <param name="ObjektId">ELO-Objekt Id</param>
    ''' <returns>Anzahl gefundener Einträge; 0=an error has occurred</returns>
    ''' <remarks></remarks>
    Public Function GotoId(ByVal ObjektId As Integer) As Integer

        On Error GoTo L1

        Dim intBuff As Integer

        ' Any non-negative code is returned unchanged. Codes -1 to -4 and runtime errors return 0.
        intBuff = m_ELOApplication.GotoId(ObjektId)

        Select Case intBuff

            Case Is >= 0
                Log.WriteInLogFile(intBuff & " OK", Log.TypeFunction.GotoId)
                Return intBuff
            Case -4
                Log.WriteInLogFile(intBuff & " Der Anwender besitzt kein Leserecht", Log.TypeFunction.GotoId)
                Return 0
            Case -3
                Log.WriteInLogFile(intBuff & " Pfad zum Objekt nicht gefunden", Log.TypeFunction.GotoId)
                Return 0
            Case -2
                Log.WriteInLogFile(intBuff & " Objekt nicht gefunden", Log.TypeFunction.GotoId)
                Return 0
            Case -1
                Log.WriteInLogFile(intBuff & " kein Arbeitsbereich aktiv", Log.TypeFunction.GotoId)
                Return 0
            Case Else
                Log.WriteInLogFile(intBuff & " unbekannter Rückgabewert", Log.TypeFunction.GotoId)
                Return 0
        End Select

L0:
        Return GotoId
L1:
        GotoId = 0
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function

    ''' <summary>
    ''' Den treeViewPath des selektieren Objektes bekommen. Wenn ein Problem auftritt, so wird eine Leerstring geliefert. Der Fehlercode, positiv durch die Stringtransformation, kann im nachhinein ermittelt werden, wenn er denn interessant wird. Um dieses Ausspielen nur zu spüren, was dann diesen Leerstring erzeugt, genügt es 1) 
    ''' </summary>
    ''' <param name="Modus">0: Kurzbezeichnung; 1: Objektnummer</param>
    ''' <param name="MaxLength">Maximallänge des Strings</param>
    ''' <returns></returns>
    Public Function GetTreePath(ByVal Modus As TypeGetTreePathMode, ByVal MaxLength As Integer) As String

        On Error GoTo L1

        Dim strBuff As String

        ' The delimiter read in Init, or set later through Delimiter, separates the path entries.
        ' MaxLength is passed through without checks.
        strBuff = m_ELOApplication.GetTreePath(CInt(Modus), m_Delimiter, MaxLength)

        Log.WriteInLogFile(strBuff, Log.TypeFunction.GetTreePath)

        ' A result starting with "-1", "-2" or the character "0" is treated as an error code and
        ' returned as an empty string. This also empties any real path whose first character is
        ' "0". The raw string is still written to the log on the line above.
        If Left(strBuff, 2) = "-2" OrElse Left(strBuff, 2) = "-1" OrElse Left(strBuff, 1) = "0" Then
            Return ""
        End If

        Return strBuff

L0:
        Return GetTreePath
L1:
        GetTreePath = ""
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function

    ''' <summary>
    ''' Returns the client's string without checking it for an error code. An empty string comes
    ''' back only after a runtime error.
    ''' </summary>
    Public Function GetObjAttribKey(ByVal AttribNo As Integer) As String

        On Error GoTo L1

        ' Assigning to the function name sets the return value, which is then logged and returned
        ' at L0.
        GetObjAttribKey = m_ELOApplication.GetObjAttribKey(AttribNo)

        Log.WriteInLogFile(GetObjAttribKey, Log.TypeFunction.GetObjAttribKey)

L0:
        Return GetObjAttribKey
L1:
        GetObjAttribKey = ""
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0

    End Function

    ''' <summary>
    ''' ELO Object
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ELOApplication() As Object

        Get
            ' Calls made directly on this object skip the logging and return-code mapping of the
            ' wrappers.
            Return m_ELOApplication
        End Get

        Set(ByVal Value As Object)
            ' Replacing the object does not read the delimiter again, so m_Delimiter keeps the
            ' value from the earlier object.
            m_ELOApplication = Value
        End Set

    End Property

    ''' <summary>
    ''' Trennzeichen 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Delimiter() As String

        Get
            Return m_Delimiter
        End Get

        Set(ByVal Value As String)
            ' Changes the separator used by later GetTreePath calls only. The client's own setting
            ' is not changed.
            m_Delimiter = Value
        End Set

    End Property

    ''' <summary>
    '''Organisation der Daten 
    '''</summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ELOVorgaben() As ELOVorgaben
        Get
            Return m_EloVorgaben
        End Get

        Set(ByVal Value As ELOVorgaben)
            ' Version is read only in Init, so a new value here does not affect the COM object
            ' already created.
            m_EloVorgaben = Value
        End Set

    End Property

    ''' <summary>
    ''' Recall the flags ob die statischen Maskeninformationen. Die drei Werte FLAG READ, LIST und WRITE bezeichnen die Lese-, Kopier- und Schreibberechtigung auf der Maske für den aktuellen Anwender. 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property MaskFlags() As Integer
        Get
            ' This property and the ones below read and write the client object directly. They
            ' have no logging and no error handler, so a COM failure reaches the caller.
            Return m_ELOApplication.MaskFlags
        End Get

        Set(ByVal Value As Integer)
            m_ELOApplication.MaskFlags = Value
        End Set

    End Property

    ''' <summary>
    ''' Die ID der aktuellen Maske. Lesen die ID der aktuellen Maske. Durch die frühzeitige Feststellung der MaskenID kann mit dieser die Maske ohne Kataloginteraktion aufgerufen werden. Zwei Typen von Masken werden hier behandelt, nämlich die Verschlagwortungsmaske und dei Objektversion. Im ersten Falle wird zwischen CL und AD_MASKID, im zweiten Fall zwischen BT und VIEWED_MASK_ID umgeschaltet. Mit CM, unspezifiziert, wird die Maskenart der Kopierparameter gewählt (LIST_MASK_ID). 
    ''' </summary>
    ''' <value>Dieser Wert sollte mit SetObjAttrib erstellt werden (sonst muß die Maske mit WriteObjMask/ReadObjMask neugeschrieben, dh. gekopiert werden).</value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ObjMaskNo() As Integer
        Get
            Return m_ELOApplication.ObjMaskNo
        End Get

        Set(ByVal Value As Integer)
            m_ELOApplication.ObjMaskNo = Value
        End Set

    End Property

    ''' <summary>
    ''' Die Dokumentenkartenbezeichnung verwaltet. Diese Bezeichnung wird auch im Vorgangsstempel angedruckt. Sie kann mit Text1 bis 5 verglichen werden. 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ObjMaskName() As String
        Get
            ' The client's member is called ObjMName, not ObjMaskName.
            Return m_ELOApplication.ObjMName
        End Get

        Set(ByVal Value As String)
            m_ELOApplication.ObjMName = Value
        End Set

    End Property

    ''' <summary>
    ''' Das Memofeld des Dokuments. Es wird mit der Zuordnung zu sehen sein. 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ObjMemo() As String
        Get
            Return m_ELOApplication.ObjMemo
        End Get

        Set(ByVal Value As String)
            m_ELOApplication.ObjMemo = Value
        End Set

    End Property

    ''' <summary>
    ''' Gibt die Kurzbezeichnung; vergleichbar Text0. 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ObjShort() As String
        Get
            Return m_ELOApplication.ObjShort
        End Get

        Set(ByVal Value As String)
            m_ELOApplication.ObjShort = Value
        End Set

    End Property

    ''' <summary>
    '''Das Datum des Dokuments sowohl lesen als auch schreiben. 
    '''</summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ObjXDate() As String
        Get
            Return m_ELOApplication.ObjXDate
        End Get

        Set(ByVal Value As String)
            ' A value rejected by IsDate is dropped without error or log entry. IsDate parses with
            ' the current culture, so the same string can be accepted on one machine and dropped
            ' on another.
            If IsDate(Value) Then
                m_ELOApplication.ObjXDate = Value
            End If
        End Set

    End Property

    ''' <summary>
    ''' Gibt den Namen der Datei an, in welche der Elo Scanner Dokumente aus dem Klemmbrett schreibt. 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ActivePostFile() As String
        Get
            Return m_ELOApplication.ActivePostFile
        End Get

        Set(ByVal Value As String)
            m_ELOApplication.ActivePostFile = Value
        End Set

    End Property


End Class
