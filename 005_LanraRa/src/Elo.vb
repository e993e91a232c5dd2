' Wraps a late-bound automation object of the document-archive client in one function per
' operation. Each function calls a member of the shared objELO, writes the numeric result with a
' German explanation to the log, and turns it into a Boolean, a count, an id or a string for the
' caller. ELO_Init must run before anything else: it starts the client process if needed, creates
' objELO and caches the path delimiter in strDel, which ELO_GetTreePath later passes back. Most
' functions trap errors raised by the object, log them through Log.RunErrMsg and return their
' failure value. The properties at the end have no trap, so their errors reach the caller.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Every function and property goes through the single objELO field, so one client object serves
''' the whole program, and whatever ELO_Init created last is what all later calls use.
''' </summary>
Module Elo
	''' <summary>
	''' Late-bound under Option Strict Off and assigned only in ELO_Init. Every wrapper calls
	''' members on it by name, so a misspelt member or a missing object shows up only at run time.
	''' In the functions the error trap turns that into a logged failure value; in the properties it
	''' reaches the caller.
	''' </summary>
	Public objELO As Object
	'Oeffnet die Schnittstelle ELO(DDE)
	'und liest globale Variablen ein
	Public strDel As String
	Public strPNr As String
	Public strKzBez As String
	Public strBez As String
	Public strKdNr As String
	Public strKdRefNr As String
	Public strNummer As String
	Public strBelNr As String
	Public strArt As String
	Public strDatum As String
	Public strAuswahl As String
	''' <summary>
	''' Distinct from the parameters named intType in ELO_Init, ELO_EloWindow, ELO_Logout,
	''' ELO_SelectView and ELO_ClickOn. Those parameters shadow this field, so none of those
	''' functions read or change it.
	''' </summary>
	Public intType As Integer 'wenn intType = 10 Telefax, falls intType = 12 Post
	''' <summary>
	''' The numbers are never sent. ELO_EloWindow maps MAXIMIZE and MINIMIZE to strings, and every
	''' other value, including ones outside the enum, becomes the string NORMAL.
	''' </summary>
	Public Enum TypeELO_EloWindow
		MAXIMIZE = 0
		MINIMIZE = 1
		NORMAL = 2
	End Enum
	''' <summary>
	''' Chooses which ProgID ELO_Init creates. A value outside these two creates nothing.
	''' </summary>
	Public Enum TypeELO_Init
		OFFICE = 0
		PROFESSIONAL = 1
	End Enum
	''' <summary>
	''' Selects the command word that ELO_Logout sends in the user-name slot of Login.
	''' </summary>
	Public Enum TypeELO_Logout
		LOGOUT = 0
		LOGOUTNOQUIT = 1
	End Enum
	''' <summary>
	''' Passed unchanged as the view number to SelectView, so these values must match the client's
	''' view ids. ELO_SelectView turns 0 into a call without an argument instead of sending it.
	''' </summary>
	Public Enum TypeElo_SelectView
		Abfrage_der_aktuellen_Ansicht = 0
		Archivansicht = 1
		Klemmbrett = 2
		Postbox = 3
		Recherche = 4
		Wiedervorlage = 5
		Nachrichten = 6
		Akten = 7
		In_Bearbeitung = 8
	End Enum
	''' <summary>
	''' Cast to Integer in ELO_GetTreePath and sent as the mode argument, so 0 and 1 are exactly
	''' what the client receives for the two modes named here.
	''' </summary>
	Public Enum TypeGetTreePathMode
		Kurzbezeichnung = 0
		ObjectId = 1
	End Enum
	''' <summary>
	''' ELO_SetObjAttribType passes these values as they are, so the numbers 0 to 2 reach the client
	''' directly and must keep their values.
	''' </summary>
	Public Enum TypeELO_SetObjAttribType
		beliebiges_Textfeld = 0
		Datumsfeld = 1
		nummerisches_Feld = 2
	End Enum
	''' <summary>
	''' Members take the implicit values 0 to 11, but ELO_ClickOn only uses them to pick the
	''' matching component string. Reordering therefore changes nothing that is sent, while a new
	''' member needs its own Case there or it will be treated as unknown.
	''' </summary>
	Public Enum TypeELO_ClickOn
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
    ''' Öffnet die Schnittstelle ELO( DDE )
    ''' </summary>
	Public Function ELO_Init(ByVal intType As TypeELO_Init) As Boolean
		On Error GoTo err_
        ' The program is started only when ELOFunktionen.TaskRun does not find it. WScript.Shell.Run
        ' returns without waiting for the program. The one-second pause is the only delay before
        ' the automation object is created.
        If Not (ELOFunktionen.TaskRun("Elo32")) Then
            Dim objSync As Object = CreateObject("WScript.Shell")
            objSync.Run("ELO32.EXE") 'Programmstart
            ELOFunktionen.SecondsWait(1)
        End If

		' An intType outside the enum matches no Case and leaves objELO as it was. The delimiter
		' lookup then runs against the previous object, or raises if there is none, which returns
		' False.
		Select Case intType
			Case TypeELO_Init.PROFESSIONAL
				objELO = CreateObject("ELO.Professional")
			Case TypeELO_Init.OFFICE
				objELO = CreateObject("ELO.Office")
		End Select

		' Reading the delimiter is the first real call on the new object. A client that is not yet
		' ready to answer raises here, and the function returns False instead of True.
		strDel = objELO.LookupDelimiter

		ELO_Init = True
		' Lets pending window messages be processed before control returns to the caller, after
		' the client start and object creation.
		System.Windows.Forms.Application.DoEvents()

Exit_:
		Exit Function

' Error exit shape repeated in most functions of this module: set the failure value, log source,
' number, Erl and description, then Resume at Exit_. The Resume clears the error state before the
' function leaves.
err_:
		ELO_Init = False
		Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
		Resume Exit_

	End Function
    ''' <summary>
    ''' Fenstermodus ändern
    ''' </summary>
	Public Function ELO_EloWindow(ByVal intType As TypeELO_EloWindow) As Boolean
		On Error GoTo err_
		Dim retWert As Integer
		Select Case intType
			Case TypeELO_EloWindow.MAXIMIZE
				retWert = objELO.EloWindow("MAXIMIZE")
			Case TypeELO_EloWindow.MINIMIZE
				retWert = objELO.EloWindow("MINIMIZE")
			Case Else
				retWert = objELO.EloWindow("NORMAL")
		End Select
		' The client's return value is only logged, with the text for a count of open tasks, and
		' is otherwise discarded. The function returns True whenever the call does not raise.
		Log.WriteInLogFile(CStr(retWert) & " offene ELO-Tasks", Log.TypeFunction.EloWindow)
		Return True

Exit_:
		Exit Function

err_:
		ELO_EloWindow = False
		Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
		Resume Exit_
	End Function
    ''' <summary>
    ''' Anmelden am ELO-Archiv
    ''' </summary>
	Public Function ELO_Login(ByVal strUser As String, ByVal strPW As String, ByVal strArc As String) As Boolean
		On Error GoTo err_ 'Fehlerabfrage eingeschaltet
		Dim retValue As Integer
        ' Allows up to ten Login attempts. Each attempt first waits one second and pumps messages,
        ' so even a first-try success costs about a second. If Login keeps returning a negative
        ' code such as -5, it is called with n from 1 to 10, the loop ends with n = 11 after
        ' roughly ten seconds, and that last -5 is evaluated below.
        Dim n As Integer = 1
		Do
            ELOFunktionen.SecondsWait(1)
            System.Windows.Forms.Application.DoEvents()
            retValue = objELO.Login(strUser, strPW, strArc)
			' A non-negative code ends the retries at once, so only negative codes are retried. A
			' 0 is therefore accepted on the first attempt like any other non-negative value.
			If retValue >= 0 Then
				Exit Do
			End If
            n = n + 1
		Loop While n <= 10
		 
		' Only -1 and the range 0 to 255 get specific handling. Everything from 0 to 255 counts as
		' success, including the 0 and 255 listed below. Every other negative code, for example -4
		' or -7, falls to Case Else and returns False.
		Select Case retValue
			Case -1
				WriteInLogFile(CStr(retValue) & " gescheitert", Log.TypeFunction.Login)
				Return False
			Case 0 To 255
				WriteInLogFile(CStr(retValue) & " ok", Log.TypeFunction.Login)
				Return True
			Case Else
				WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.Login)
				Return False
		End Select
        '1 - OK
        '-1 - FAILED
        '-2 - Database not found: in Login("LOGIN"), if the given archivename does not exist
        '-3 - Database exists but is not accessible
        '-4 - Unknown User
        '-5 - Password not correct
        '-6 - Archive has another DB-engine
        '-7 - The User is already logged in.
        '-8 - Internal error in DB, Informationstabellen nicht gefunden
        '   - In function VoiceUse() and VoiceStop() if VoiceUse() was not allowed by the administrator
        '-13 - Es können nur TIFF-Bilder hinzugefügt worden
        '-101 - The Archive is full (information from ELO-DLL, not from database)
        '-201 - Encryption Error
        '-210 - It is no CDWORM
        '-211 - Archive not found
        '-220 - Not enough space on CDWORM for this archive
        '-221 - Too much data in file for a WORM
        '-222 - Can't write on WORM
        '-223 - Bad AutoStore file
        '-224 - Could not read WORM
        '-231 - can not start manual disk backup (No CDWORM or only read permission for archive)
        '-233 - Too much files for disk backup
        '-240 - It is no die kopierte Datenbank
        '-320 - The file does not exist.
        '-321 - The file could not be opened for read.
        '-322 - The file could not be opened for write.
        '-323 - The file cannot be deleted; it doesn´t exist or another error occured.
        '-501 - The printerdriver is already in use.
        '-502 - The range(s) in WINPRINT.DLL is invalid.
        '-503 - The printerdriver can not be added.
        '-504 - The default printer can not be fetched and set.
        '-505 - The default printer can not be set.
        '-506 - The driver for the default printer can not be fetched.
        '-507 - The driver for the default printer can not be set.
        '-520 - The application is already running in demo mode.
        '-521 - The application is run more than 25 times; another execution is not allowed.
        '-993 - Export aus der Datenbank nicht möglich.
        '0 - The number of trials is limited and already expired. A new license key is required.
        '255 - Enhanced security is set

Exit_:
        Exit Function

err_:
        ELO_Login = False
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
    End Function

    ''' <summary>
    ''' ELO-Archiv abmelden
    ''' </summary>
    Public Function ELO_Logout(ByVal intType As TypeELO_Logout) As Boolean
        On Error GoTo err_
        Dim retValue As Integer

        ' The mode word goes in the user-name argument of Login, with empty password and archive.
        ' An intType outside the enum skips the call, leaves retValue at 0 and so returns False.
        Select Case intType
            Case TypeELO_Logout.LOGOUT
                retValue = objELO.Login("LOGOUT", "", "")
            Case TypeELO_Logout.LOGOUTNOQUIT
                retValue = objELO.Login("LOGOUTNOQUIT", "", "")
        End Select

        ' Only 1 counts as a successful logout here, a narrower test than the 0 to 255 range that
        ' ELO_Login accepts.
        Select Case retValue
            Case 1
                WriteInLogFile(CStr(retValue) & " ok", Log.TypeFunction.Logout)
                Return True
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.Logout)
                Return False
        End Select

Exit_:
        Exit Function

err_:
        ELO_Logout = False
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
    End Function

    ''' <summary>
    ''' Struktur anlegen
    ''' Wenn kein Arbeitsbereich aktiviert ist darf strStruct nur der Name des Arbeitsbereichs sein.
    ''' </summary>
	Public Function ELO_CreateStructure(ByVal strStruct As String, Optional ByVal intStartID As Integer = 0) As Boolean
		On Error GoTo err_
		Dim retValue As String
		' The numeric result is turned into a string, and each Case below compares that string
		' with a number. Under Option Strict Off the string is converted back to a number for the
		' comparison, so "-3" matches Case -3.
		retValue = CStr(objELO.CreateStructure(strStruct, intStartID))

		' Only -1 to -7 return False. Every other result, success included, falls through to the
		' unknown-value log line and then returns True.
		Select Case retValue
			Case -1
				WriteInLogFile(retValue & " zu viele Objekte (Archivtiefe wird überschritten)", Log.TypeFunction.CreateStructure)
				Return False
			Case -2
				WriteInLogFile(retValue & " kein Arbeitsbereich aktiv", Log.TypeFunction.CreateStructure)
				Return False
			Case -3
				WriteInLogFile(retValue & " keine gültige Startposition angegeben", Log.TypeFunction.CreateStructure)
				Return False
			Case -4
				WriteInLogFile(retValue & " leerer Feldname", Log.TypeFunction.CreateStructure)
				Return False
			Case -5
				WriteInLogFile(retValue & " kein Eintrag ausgewählt", Log.TypeFunction.CreateStructure)
				Return False
			Case -6
				WriteInLogFile(retValue & " Recht Archiv bearbeiten fehlt", Log.TypeFunction.CreateStructure)
				Return False
			Case -7
				WriteInLogFile(retValue & " Anwender besitzt nicht das Recht Listen bearbeiten", Log.TypeFunction.CreateStructure)
				Return False
		End Select
		WriteInLogFile(retValue & " unbekannter Rückgabewert)", Log.TypeFunction.CreateStructure)
		Return True

Exit_:
		Exit Function

err_:
		ELO_CreateStructure = False
		Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
		Resume Exit_
	End Function

    ''' <summary>
    ''' Datei in Elo Laufwerk speichern
    ''' </summary>
	Public Function ELO_AddPostboxFile(Optional ByVal strFile As String = "") As Boolean
        On Error GoTo err_
		Dim retValue As Integer
        retValue = objELO.AddPostboxFile(strFile) 'Postbox suchen

        ' Only 1 returns True. The codes -1 to -3 and any other value return False, each with its
        ' own log text.
        Select Case retValue
            Case 1
                WriteInLogFile(retValue & " ok)", Log.TypeFunction.AddPostboxFile)
                Return True
            Case -1
                WriteInLogFile(retValue & " Fehler beim übertragen in die Postbox)", Log.TypeFunction.AddPostboxFile)
                Return False
            Case -2
                WriteInLogFile(retValue & " kein aktiver Postboxeintrag vorhanden)", Log.TypeFunction.AddPostboxFile)
                Return False
            Case -3
                WriteInLogFile(retValue & " Fehler beim Speichern)", Log.TypeFunction.AddPostboxFile)
                Return False
            Case Else
                WriteInLogFile(CStr(retValue & " unbekannter Rückgabewert"), Log.TypeFunction.AddPostboxFile)
                Return False
        End Select

Exit_:
        Exit Function

err_:
        ELO_AddPostboxFile = False
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
    End Function

    ''' <summary>
    ''' Kein Eintrag in der Postbox ausgewählt
    ''' </summary>
    Public Function ELO_UnselectAllPostBoxLines() As Boolean
        On Error GoTo err_
        Dim retValue As Integer
        retValue = objELO.UnselectAllPostBoxLines()
        ' Only 1 returns True. -1 (no active workspace) and any unexpected value return False.
        Select Case retValue
            Case -1
                WriteInLogFile(CStr(retValue) & " Kein Arbeitsbereich aktiv", Log.TypeFunction.UnselectAllPostBoxLines)
                Return False
            Case 1
                WriteInLogFile(CStr(retValue) & " ok", Log.TypeFunction.UnselectAllPostBoxLines)
                Return True
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.UnselectAllPostBoxLines)
                Return False
        End Select

Exit_:
        Exit Function

err_:
        ELO_UnselectAllPostBoxLines = False
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
    End Function

    ''' <summary>
    ''' Postboxzeile auf Auswahl überprüfen
    ''' </summary>
	Public Function ELO_PostBoxLineSelected(Optional ByVal intRow As Integer = 1) As Boolean
        On Error GoTo err_
		Dim retValue As Integer
		' Find out, which line is selected...
		retValue = objELO.PostBoxLineSelected(intRow)
		' Returns True only for 1. A 0 (row not selected) and the errors -1 and -2 all return
		' False, so a False result alone does not separate "not selected" from "invalid row" or
		' "no workspace"; only the log does.
		Select Case retValue
			Case -2
                WriteInLogFile(CStr(retValue) & " ungültige Zeilennummer", Log.TypeFunction.PostBoxLineSelected)
                Return False
			Case -1
                WriteInLogFile(CStr(retValue) & " kein Arbeitsbereich aktiviert", Log.TypeFunction.PostBoxLineSelected)
                Return False
			Case 0
                WriteInLogFile(CStr(retValue) & " Zeile nicht selektiert", Log.TypeFunction.PostBoxLineSelected)
                Return False
			Case 1
                WriteInLogFile(CStr(retValue) & " Zeile selektiert", Log.TypeFunction.PostBoxLineSelected)
                Return True
			Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.PostBoxLineSelected)
                Return False
		End Select

Exit_:
        Exit Function

err_:
        ELO_PostBoxLineSelected = False
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
    End Function
    ''' <summary>
    ''' Index der ausgewählten Postboxzeile ermitteln
    ''' </summary>
    ''' <remarks>intOK = 1 = ausgewählt und 0 = nicht ausgewählt</remarks>
    Public Function GetSelectedPostBoxIndex() As Integer
        ' Has no error trap, so an exception from the client call reaches the caller. Scans rows 0
        ' to 200 and returns the first one that reports 1.
        Dim intRow As Integer = 0
        Dim intOK As Integer
        For intRow = 0 To 200
            ' A 0 answer moves the scan to the next row. Any other answer, such as -2 past the
            ' last valid row or -1 without a workspace, stops the scan and returns 0.
            intOK = objELO.PostBoxLineSelected(intRow)
            If intOK = 1 Then
                Return intRow
            ElseIf intOK = 0 Then
            Else
                Return 0
            End If
        Next
        ' Also reached when no row from 0 to 200 is selected. A result of 0 can therefore mean row
        ' 0 is selected, nothing is selected, or the scan stopped on an error code.
        Return 0
    End Function

    ''' <summary>
    ''' Alle Zeilen der Postbox selektieren
    ''' </summary>
	Public Function ELO_SelectAllPostBoxLines() As Boolean
		On Error GoTo err_
        Dim retValue As Integer
        ' Called as a property-style member without parentheses, which late binding accepts. Only
        ' 1 returns True.
        retValue = objELO.SelectAllPostBoxLines

        Select Case retValue
            Case -1
                WriteInLogFile(CStr(retValue) & " kein Arbeitsbereich aktiviert", Log.TypeFunction.SelectAllPostBoxLines)
                Return False
            Case 1
                WriteInLogFile(CStr(retValue) & " ok", Log.TypeFunction.SelectAllPostBoxLines)
                Return True
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.SelectAllPostBoxLines)
                Return False
        End Select

Exit_:
        Exit Function

err_:
        ELO_SelectAllPostBoxLines = False
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
    End Function

    ''' <summary>
    ''' Postbox auf neue Einträge überprüfen
    ''' </summary>
	Public Function ELO_UpdatePostbox() As Integer
		On Error GoTo err_
		Dim intBuff As Integer
		'Aktualisiert Postbox
		intBuff = objELO.UpdatePostbox

		' A non-negative result is the entry count and is returned as it is. -1 and any other
		' negative value return 0, the same as an empty postbox, so callers must read the log to
		' tell the two apart.
		Select Case intBuff
			Case -1
                WriteInLogFile(CStr(intBuff) & " kein Arbeitsbereich aktiviert", Log.TypeFunction.UpdatePostbox)
                Return 0
			Case Is >= 0
                WriteInLogFile(CStr(intBuff) & " Einträge in der Postbox", Log.TypeFunction.UpdatePostbox)
                Return intBuff
            Case Else
                WriteInLogFile(CStr(intBuff) & " unbekannter Rückgabewert", Log.TypeFunction.UpdatePostbox)
                Return 0
		End Select

Exit_:
        Exit Function

err_:
        ELO_UpdatePostbox = 0
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
	End Function

    ''' <summary>
    ''' Element öffnen
    ''' </summary>
	Public Function ELO_GotoId(ByVal ObjektId As Integer) As Integer
		On Error GoTo err_
		Dim intBuff As Integer = objELO.GotoId(ObjektId)

		' Non-negative results pass through unchanged. Every negative code (-4 no read right, -3
		' path missing, -2 object missing, -1 no workspace, or unknown) returns 0, so callers
		' cannot tell these apart except through the log.
		Select Case intBuff
			Case Is >= 0
                WriteInLogFile(CStr(intBuff) & " OK", Log.TypeFunction.GotoId)
                Return intBuff
            Case -4
                WriteInLogFile(CStr(intBuff) & " Der Anwender besitzt kein Leserecht", Log.TypeFunction.GotoId)
                Return 0
            Case -3
                WriteInLogFile(CStr(intBuff) & " Pfad zum Objekt nicht gefunden", Log.TypeFunction.GotoId)
                Return 0
            Case -2
                WriteInLogFile(CStr(intBuff) & " Objekt nicht gefunden", Log.TypeFunction.GotoId)
                Return 0
            Case -1
                WriteInLogFile(CStr(intBuff) & " kein Arbeitsbereich aktiv", Log.TypeFunction.GotoId)
                Return 0
            Case Else
                WriteInLogFile(CStr(intBuff) & " unbekannter Rückgabewert", Log.TypeFunction.GotoId)
                Return 0
        End Select

Exit_:
        Exit Function

err_:
        ELO_GotoId = 0
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
	End Function

    ''' <summary>
    ''' ObjektId eines Postboxeintrages anhand der Zeilennummer abfragen
    ''' </summary>
    Public Function ELO_GetEntryId(ByVal intLine As Integer) As Integer
		On Error GoTo err_
        Dim intBuff As Integer = objELO.GetEntryId(intLine)


		' ELO ObjectId abgleichen
		Select Case intBuff
			Case -1
                WriteInLogFile(CStr(intBuff) & " kein Arbeitsbereich aktiviert", Log.TypeFunction.GetEntryId)
                Return 0
            Case 0
                WriteInLogFile(CStr(intBuff) & " Fehler, keine/falsche Auswahl", Log.TypeFunction.GetEntryId)
                Return 0
			Case Is > 0
                WriteInLogFile("ObjektId: " & intBuff, Log.TypeFunction.GetEntryId)
                Return intBuff
            Case Else
                WriteInLogFile(CStr(intBuff) & " unbekannter Rückgabewert", Log.TypeFunction.GetEntryId)
                Return 0
		End Select

Exit_:
        Exit Function

err_:
        ELO_GetEntryId = 0
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
	End Function

    ''' <summary>
    ''' Abfrage des Baumpfads zum angewählten Objekt
    ''' </summary>
	Public Function ELO_GetTreePath(ByVal Modus As TypeGetTreePathMode, ByVal MaxLength As Integer) As String
        On Error GoTo err_
        Dim retValue As String

        ' strDel comes from ELO_Init, and Modus is sent as 0 or 1. MaxLength is handed to the
        ' client unchanged, so any length limit is applied by the client.
        retValue = objELO.GetTreePath(CInt(Modus), strDel, MaxLength)
        ' The raw result is logged before filtering, so error codes still appear in the log even
        ' when an empty string is returned.
        WriteInLogFile(retValue, Log.TypeFunction.GetTreePath)

        ' Errors come back as text and are recognised by their prefix: a result starting with
        ' "-2", "-1" or "0" becomes an empty string. For example, "-1" gives "", while a normal
        ' path is returned unchanged. A genuine path whose first character is 0 is also blanked by
        ' the second test.
        If Left(retValue, 2) = "-2" OrElse Left(retValue, 2) = "-1" Then Return ""
        If Left(retValue, 1) = "0" Then Return ""

        Return retValue

Exit_:
        Exit Function

err_:
        ELO_GetTreePath = ""
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
	End Function

    ''' <summary>
    ''' Funktion liest das gewünschte Attribut aus
    ''' </summary>
    Public Function ELO_GetObjAttrib(ByVal AttIndex As Integer) As String
        On Error GoTo err_
        Dim retValue As String

        ' The attribute text is returned as the client gives it, with no error-prefix check as in
        ' ELO_GetTreePath. Only a raised error yields an empty string.
        retValue = objELO.GetObjAttrib(AttIndex)

        WriteInLogFile(retValue, Log.TypeFunction.GetObjAttrib)

        Return retValue

Exit_:
        Exit Function

err_:
        ELO_GetObjAttrib = ""
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
	End Function

    ''' <summary>
    ''' Objekt updaten
    ''' Dabei werden die Einträge aller ausgefüllten Felder eines ELO-Objekts in der Datenbank gespeichert. 
    ''' Der Eintrag wird auch gespeichert, wenn bestimmte unverbindliche Felder leer bleiben. 
    ''' Eine Fehlermeldung kommt nur im Fall einer kritischen Verschlagwortung, wenn verbindliche Felder
    ''' ausgelassen wurden. 
    ''' Leere Zeilen der OLE-Tasks in der NachrichtenFunktion (z.B. Messageboxzeilen) werden nur gespeichert, 
    ''' wenn diese durch Klicken auf den OLE-Task eingetragen wurden. Wird eine Zeile gesperrt oder 
    ''' als Standardzeile im OLETask ausgegeben, muss sie in der Vorbelegung des Attributs
    ''' (z.B.Text einer MessageboxZeile) eingetragen werden. 
    ''' </summary>
	Public Function ELO_UpdateObject() As Integer
		On Error GoTo err_
		Dim retValue As Integer
		' The raw code is returned to the caller after logging: 1 for a new entry, 3 for an
		' update, -1 to -4 for failures. Callers must check the number themselves.
		retValue = CInt(objELO.UpdateObject)

        Select Case retValue
            Case -4
                WriteInLogFile(CStr(retValue) & " Fehler beim Update in der Datenbank", Log.TypeFunction.UpdateObject)
            Case -3
                WriteInLogFile(CStr(retValue) & " unbekanntes Ablageziel", Log.TypeFunction.UpdateObject)
            Case -2
                WriteInLogFile(CStr(retValue) & " Fehler beim Neueintrag in die Datenbank", Log.TypeFunction.UpdateObject)
            Case -1
                WriteInLogFile(CStr(retValue) & " kein Arbeitsbereich aktiviert", Log.TypeFunction.UpdateObject)
            Case 1
                WriteInLogFile(CStr(retValue) & " Neueintrag vorgenommen", Log.TypeFunction.UpdateObject)
            Case 3
                WriteInLogFile(CStr(retValue) & " Update vorgenommen", Log.TypeFunction.UpdateObject)
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.UpdateObject)
        End Select

' The normal path and the error path both end here. After a trapped error, retValue still holds
' its last value, which is 0 if the client call itself raised.
Exit_:
        Return retValue

err_:
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
    End Function

    ''' <summary>
    ''' Dokument updaten
    ''' </summary>
	Public Function ELO_UpdateDocument(ByVal DocId As Integer, ByVal Status As Integer, ByVal DocFilePath As String) As Integer
        On Error GoTo err_
		Dim retValue As Integer
		' DocId, Status and DocFilePath are passed straight through. The code below is only
		' logged, never mapped, so callers must test for 1 themselves.
		retValue = CInt(objELO.UpdateDocument(DocId, Status, DocFilePath))

        'Error Codes:
        '1 ... OK
        '-2 ... Write access denied on the Document. The Status "Checkout" was not set to the document.
        '-3 ... DocId doesnt point to a document (function AddDocument() only)
        '-4 ... Error while reading the document data from database
        '-5 ... Error while putting the image in the archive
        '-6 ... Error while putting the image in the database

        Select Case retValue
            Case -6
                WriteInLogFile(CStr(retValue) & " Fehler beim Eintrages des Images in die Datenbank", Log.TypeFunction.UpdateDocument)
            Case -5
                WriteInLogFile(CStr(retValue) & " Fehler beim Einfügen der Imagedatei in das Archiv", Log.TypeFunction.UpdateDocument)
            Case -4
                WriteInLogFile(CStr(retValue) & " Fehler beim Lesen der Dokumentendaten aus der Datenbank", Log.TypeFunction.UpdateDocument)
            Case -3
                WriteInLogFile(CStr(retValue) & " DocId zeigt nicht auf ein Dokument", Log.TypeFunction.UpdateDocument)
            Case -2
                WriteInLogFile(CStr(retValue) & " Schreib-Zugriff auf das Dokument verweigert", Log.TypeFunction.UpdateDocument)
            Case -1
                WriteInLogFile(CStr(retValue) & " kein Arbeitsbereich aktiviert", Log.TypeFunction.UpdateDocument)
            Case 1
                WriteInLogFile(CStr(retValue) & " OK", Log.TypeFunction.UpdateDocument)
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.UpdateDocument)
        End Select

Exit_:
        ' Reached after logging or after a trapped error. In the error case 0 is returned if the
        ' client call raised before retValue was set.
        Return retValue

err_:
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
	End Function

    ''' <summary>
    ''' Eintrag aus der Datenbank lesen / Vorbereiten des Eintrags
    ''' </summary>
    Public Function ELO_PrepareObject(ByVal intObjectID As Integer, ByVal intObjectType As Integer, ByVal intMaskNo As Integer, Optional ByVal blnWaitForPostBox As Boolean = False) As Integer
        On Error GoTo err_
        Dim intBuff As Integer
        Dim retValue As Integer
        ' Polls the postbox before preparing the object. Without blnWaitForPostBox the loop runs
        ' once. With it, each empty poll sleeps one second and increments intZ. After the 11th
        ' empty poll intZ is 11, the loop gives up after about 11 seconds, and PrepareObject is
        ' called anyway.
        Dim intZ As Integer = 0
        Do
            intBuff = objELO.UpdatePostbox
            WriteInLogFile("UpdatePostbox:intBuff=" & intBuff, Log.TypeFunction.Log)
            If intBuff > 0 Then Exit Do
            If blnWaitForPostBox = False Then Exit Do
            ' Thread.Sleep blocks the calling thread without pumping messages, unlike the DoEvents
            ' used in ELO_Login, so a form on this thread does not repaint while the loop waits.
            System.Threading.Thread.Sleep(1000)
            intZ = intZ + 1
            If intZ > 10 Then Exit Do
        Loop
        ' The three arguments are passed unchanged. Whether a new entry, a database entry or a
        ' postbox entry is read is reported by the client through the codes below.
        retValue = objELO.PrepareObject(intObjectID, intObjectType, intMaskNo)

        ' The known codes -8 to -1 and 1 to 5 are returned unchanged after logging. Anything else
        ' becomes 0, so 0 means an unexpected result or a trapped error. The log category is
        ' PrepareObjectEx here as well.
        Select Case retValue
            Case -1
                WriteInLogFile(CStr(retValue) & " unbekannter Maskentyp", Log.TypeFunction.PrepareObjectEx)
                Return -1
            Case -2
                WriteInLogFile(CStr(retValue) & " Fehler beim Lesen des Eintrags", Log.TypeFunction.PrepareObjectEx)
                Return -2
            Case -3
                WriteInLogFile(CStr(retValue) & " kein Arbeitsbereich aktiv", Log.TypeFunction.PrepareObjectEx)
                Return -3
            Case -4
                WriteInLogFile(CStr(retValue) & " kein Postboxpfad gefunden", Log.TypeFunction.PrepareObjectEx)
                Return -4
            Case -5
                WriteInLogFile(CStr(retValue) & " der Postboxeintrag besitzt noch keine Verschlagwortung und ist nicht selektiert", Log.TypeFunction.PrepareObjectEx)
                Return -5
            Case -6
                WriteInLogFile(CStr(retValue) & " Postboxeintrag nicht gefunden", Log.TypeFunction.PrepareObjectEx)
                Return -6
            Case -7
                WriteInLogFile(CStr(retValue) & " der Postboxeintrag besitzt noch keine Verschlagwortung und ist selektiert", Log.TypeFunction.PrepareObjectEx)
                Return -7
            Case -8
                WriteInLogFile(CStr(retValue) & " kein Leserecht", Log.TypeFunction.PrepareObjectEx)
                Return -8
            Case 1
                WriteInLogFile(CStr(retValue) & " neuer, leere Eintrag steht zur Verfügung", Log.TypeFunction.PrepareObjectEx)
                Return 1
            Case 2
                WriteInLogFile(CStr(retValue) & " bestehenden Eintrag aus der Datenbank gelesen", Log.TypeFunction.PrepareObjectEx)
                Return 2
            Case 3
                WriteInLogFile(CStr(retValue) & " bestehenden, selektierten Postboxeintrag gelesen", Log.TypeFunction.PrepareObjectEx)
                Return 3
            Case 4
                WriteInLogFile(CStr(retValue) & " bestehenden, nicht selektierten Postboxeintrag gelesen", Log.TypeFunction.PrepareObjectEx)
                Return 4
            Case 5
                WriteInLogFile(CStr(retValue) & " bestehenden, gelöschten aber noch nicht dauerhaft entfernten Eintrag gelesen", Log.TypeFunction.PrepareObjectEx)
                Return 5
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.PrepareObjectEx)
                Return 0
        End Select

' There is no Exit_ label here. An error jumps straight to this label and returns 0 without
' writing anything to the log, unlike ELO_PrepareObjectEx.
err_:
        Return 0
    End Function
    ''' <summary>
    ''' Eintrag aus der Datenbank lesen / Vorbereiten des Eintrags
    ''' </summary>
    Public Function ELO_PrepareObjectEx(ByVal intObjectID As Integer, ByVal intObjectType As Integer, ByVal intMaskNo As Integer, Optional ByVal blnWaitForPostBox As Boolean = False) As Integer
        On Error GoTo err_
        Dim intBuff As Integer
        Dim retValue As Integer
        Dim intZ As Integer = 0
        Do
            intBuff = objELO.UpdatePostbox
            WriteInLogFile("UpdatePostbox:intBuff=" & intBuff, Log.TypeFunction.Log)
            If intBuff > 0 Then Exit Do
            If blnWaitForPostBox = False Then Exit Do
            System.Threading.Thread.Sleep(1000)
            intZ = intZ + 1
            If intZ > 10 Then Exit Do
        Loop
        ' Same polling loop and return mapping as ELO_PrepareObject, but it calls the client's
        ' PrepareObjectEx, and a trapped error is logged through Log.RunErrMsg before 0 is
        ' returned.
        retValue = objELO.PrepareObjectEx(intObjectID, intObjectType, intMaskNo)

        Select Case retValue
            Case -1
                WriteInLogFile(CStr(retValue) & " unbekannter Maskentyp", Log.TypeFunction.PrepareObjectEx)
                Return -1
            Case -2
                WriteInLogFile(CStr(retValue) & " Fehler beim Lesen des Eintrags", Log.TypeFunction.PrepareObjectEx)
                Return -2
            Case -3
                WriteInLogFile(CStr(retValue) & " kein Arbeitsbereich aktiv", Log.TypeFunction.PrepareObjectEx)
                Return -3
            Case -4
                WriteInLogFile(CStr(retValue) & " kein Postboxpfad gefunden", Log.TypeFunction.PrepareObjectEx)
                Return -4
            Case -5
                WriteInLogFile(CStr(retValue) & " der Postboxeintrag besitzt noch keine Verschlagwortung und ist nicht selektiert", Log.TypeFunction.PrepareObjectEx)
                Return -5
            Case -6
                WriteInLogFile(CStr(retValue) & " Postboxeintrag nicht gefunden", Log.TypeFunction.PrepareObjectEx)
                Return -6
            Case -7
                WriteInLogFile(CStr(retValue) & " der Postboxeintrag besitzt noch keine Verschlagwortung und ist selektiert", Log.TypeFunction.PrepareObjectEx)
                Return -7
            Case -8
                WriteInLogFile(CStr(retValue) & " kein Leserecht", Log.TypeFunction.PrepareObjectEx)
                Return -8
            Case 1
                WriteInLogFile(CStr(retValue) & " neuer, leere Eintrag steht zur Verfügung", Log.TypeFunction.PrepareObjectEx)
                Return 1
            Case 2
                WriteInLogFile(CStr(retValue) & " bestehenden Eintrag aus der Datenbank gelesen", Log.TypeFunction.PrepareObjectEx)
                Return 2
            Case 3
                WriteInLogFile(CStr(retValue) & " bestehenden, selektierten Postboxeintrag gelesen", Log.TypeFunction.PrepareObjectEx)
                Return 3
            Case 4
                WriteInLogFile(CStr(retValue) & " bestehenden, nicht selektierten Postboxeintrag gelesen", Log.TypeFunction.PrepareObjectEx)
                Return 4
            Case 5
                WriteInLogFile(CStr(retValue) & " bestehenden, gelöschten aber noch nicht dauerhaft entfernten Eintrag gelesen", Log.TypeFunction.PrepareObjectEx)
                Return 5
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.PrepareObjectEx)
                Return 0
        End Select

Exit_:
        Exit Function

err_:
        ELO_PrepareObjectEx = 0
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
    End Function

    ''' <summary>
    ''' Attribut setzen
    ''' </summary>
    Public Function ELO_SetObjAttrib(ByVal intRowNr As Integer, ByVal strRowValue As String) As Boolean
        On Error GoTo err_
        Dim retValue As Integer

        ' intRowNr picks the attribute row of the object currently held by the client. -1 marks an
        ' invalid row and -2 missing write permission; both return False, and only 1 returns True.
        retValue = objELO.SetObjAttrib(intRowNr, strRowValue)

        Select Case retValue
            Case -1
                WriteInLogFile(CStr(retValue) & " ungültige Zeilennummer", Log.TypeFunction.SetObjAttrib)
                Return False
            Case -2
                WriteInLogFile(CStr(retValue) & " kein Schreibrecht", Log.TypeFunction.SetObjAttrib)
                Return False
            Case 1
                WriteInLogFile(CStr(retValue) & " ok", Log.TypeFunction.SetObjAttrib)
                Return True
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.SetObjAttrib)
                Return False
        End Select

Exit_:
        Exit Function

err_:
        ELO_SetObjAttrib = False
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
	End Function

    ''' <summary>
    ''' EloRowName setzen
    ''' </summary>
    Public Function ELO_SetObjAttribName(ByVal intRowNr As Integer, ByVal strRowValue As String) As Boolean
        On Error GoTo err_
        Dim retValue As Integer
        'EloRowName setzen
        retValue = objELO.SetObjAttribName(intRowNr, strRowValue)

        Select Case retValue
            Case -1
                WriteInLogFile(CStr(retValue) & " ungültige Zeilennummer", Log.TypeFunction.SetObjAttribName)
                Return False
            Case -2
                WriteInLogFile(CStr(retValue) & " kein Schreibrecht", Log.TypeFunction.SetObjAttribName)
                Return False
            Case 1
                WriteInLogFile(CStr(retValue) & " ok", Log.TypeFunction.SetObjAttribName)
                Return True
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.SetObjAttribName)
                Return False
        End Select

Exit_:
        Exit Function

err_:
        ELO_SetObjAttribName = False
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
	End Function

    ''' <summary>
    ''' EloRowKey setzen  
    ''' </summary>
    Public Function ELO_SetObjAttribKey(ByVal intRowNr As Integer, ByVal strRowValue As String) As Boolean
        On Error GoTo err_
        Dim retValue As Integer

        ' Same code mapping as ELO_SetObjAttrib, but it sets the key of the row instead of its
        ' value.
        retValue = objELO.SetObjAttribKey(intRowNr, strRowValue)

        Select Case retValue
            Case -1
                WriteInLogFile(CStr(retValue) & " ungültige Zeilennummer", Log.TypeFunction.SetObjAttribKey)
                Return False
            Case -2
                WriteInLogFile(CStr(retValue) & " kein Schreibrecht", Log.TypeFunction.SetObjAttribKey)
                Return False
            Case 1
                WriteInLogFile(CStr(retValue) & " ok", Log.TypeFunction.SetObjAttribKey)
                Return True
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.SetObjAttribKey)
                Return False
        End Select

Exit_:
        Exit Function

err_:
        ELO_SetObjAttribKey = False
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
	End Function

    ''' <summary>
    ''' EloRowType setzen
    ''' </summary>
    Public Function ELO_SetObjAttribType(ByVal intRowNr As Integer, ByVal intRowValue As TypeELO_SetObjAttribType) As Boolean
        On Error GoTo err_
        Dim retValue As Integer

        ' The enum is sent as its number, 0, 1 or 2, so the row type the client stores follows the
        ' enum values directly.
        retValue = objELO.SetObjAttribType(intRowNr, intRowValue)

        Select Case retValue
            Case -1
                WriteInLogFile(CStr(retValue) & " ungültige Zeilennummer", Log.TypeFunction.SetObjAttribType)
                Return False
            Case -2
                WriteInLogFile(CStr(retValue) & " kein Schreibrecht", Log.TypeFunction.SetObjAttribType)
                Return False
            Case 1
                WriteInLogFile(CStr(retValue) & " ok", Log.TypeFunction.SetObjAttribType)
                Return True
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.SetObjAttribType)
                Return False
        End Select

Exit_:
        Exit Function

err_:
        ELO_SetObjAttribType = False
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
	End Function

    ''' <summary>
    ''' EloRowMin setzen
    ''' </summary>
    Public Function ELO_SetObjAttribMin(ByVal intRowNr As Integer, Optional ByVal intRowValue As Integer = 0) As Boolean
        On Error GoTo err_
        Dim retValue As Integer
        ' An omitted intRowValue sends 0. The mapping of -1, -2 and 1 matches the other attribute
        ' setters.
        retValue = objELO.SetObjAttribMin(intRowNr, intRowValue)

        Select Case retValue
            Case -1
                WriteInLogFile(CStr(retValue) & " ungültige Zeilennummer", Log.TypeFunction.SetObjAttribMin)
                Return False
            Case -2
                WriteInLogFile(CStr(retValue) & " kein Schreibrecht", Log.TypeFunction.SetObjAttribMin)
                Return False
            Case 1
                WriteInLogFile(CStr(retValue) & " ok", Log.TypeFunction.SetObjAttribMin)
                Return True
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.SetObjAttribMin)
                Return False
        End Select

Exit_:
        Exit Function

err_:
        ELO_SetObjAttribMin = False
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
	End Function

    ''' <summary>
    ''' EloRowMax setzen     
    ''' </summary>
    Public Function ELO_SetObjAttribMax(ByVal intRowNr As Integer, Optional ByVal intRowValue As Integer = 0) As Boolean
        On Error GoTo err_
        Dim retValue As Integer
        ' Same contract as ELO_SetObjAttribMin. An omitted intRowValue sends 0.
        retValue = objELO.SetObjAttribMax(intRowNr, intRowValue)

        Select Case retValue
            Case -1
                WriteInLogFile(CStr(retValue) & " ungültige Zeilennummer", Log.TypeFunction.SetObjAttribMax)
                Return False
            Case -2
                WriteInLogFile(CStr(retValue) & " kein Schreibrecht", Log.TypeFunction.SetObjAttribMax)
                Return False
            Case 1
                WriteInLogFile(CStr(retValue) & " ok", Log.TypeFunction.SetObjAttribMax)
                Return True
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.SetObjAttribMax)
                Return False
        End Select

Exit_:
        Exit Function

err_:
        ELO_SetObjAttribMax = False
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
    End Function

    ''' <summary>
    ''' Objekt in Ablage verschieben
    ''' </summary>
    Public Function ELO_MoveToArchive(ByVal strObjectIndex As String) As Boolean
        On Error GoTo err_
        Dim retValue As Integer
        ' The target is logged before every call, so each retry below adds its own Pfad= line to
        ' the log.
        WriteInLogFile("Pfad=" & strObjectIndex, Log.TypeFunction.MoveToArchive)
        retValue = objELO.MoveToArchive(strObjectIndex)
        Select Case retValue
            Case -3
                WriteInLogFile(CStr(retValue) & " Fehler beim Übertragen aus der Postbox in das Archiv", Log.TypeFunction.MoveToArchive)
                Return False
            Case -2
                ' Fallback for an unknown target. If the last character is a digit, that single
                ' character is replaced by "sonstige" and the move is retried. For example,
                ' "Ablage5" becomes "Ablagesonstige" and "Ablage12" becomes "Ablage1sonstige". The
                ' new target ends in a letter, so a second -2 takes the Else branch and recursion
                ' stops after one retry.
                If IsNumeric(Right(strObjectIndex, 1)) Then
                    strObjectIndex = Left(strObjectIndex, strObjectIndex.Length - 1)
                    strObjectIndex = strObjectIndex & "sonstige"
                    ' The retry's result is returned directly, so the caller sees only the outcome
                    ' for the adjusted target.
                    Return ELO_MoveToArchive(strObjectIndex)
                Else
                    WriteInLogFile(CStr(retValue) & " unbekanntes oder fehlerhaftes Ablageziel", Log.TypeFunction.MoveToArchive)
                    Return False
                End If
            Case -1
                WriteInLogFile(CStr(retValue) & " kein Arbeitsbereich aktiv", Log.TypeFunction.MoveToArchive)
                Return False
            Case 1
                WriteInLogFile(CStr(retValue) & " ok", Log.TypeFunction.MoveToArchive)
                Return True
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.MoveToArchive)
                Return False
        End Select

Exit_:
        Exit Function

err_:
        ELO_MoveToArchive = False
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
    End Function

    ''' <summary>
    ''' MaskenID bestimmen
    ''' </summary>
    Public Function ELO_LookupMaskName(ByVal strMaskName As String) As Integer
        On Error GoTo err_
        Dim retValue As Integer

        retValue = objELO.LookupMaskName(strMaskName)

        ' Mask ids start at 0 and are returned as they are. The errors -1 to -3 and any other
        ' value also return 0, so a 0 result is ambiguous without the log.
        Select Case retValue
            Case Is >= 0
                WriteInLogFile(CStr(retValue) & " MaskenID", Log.TypeFunction.LookupMaskName)
                Return retValue
            Case -1
                WriteInLogFile(CStr(retValue) & " Maske nicht gefunden", Log.TypeFunction.LookupMaskName)
                Return 0
            Case -2
                WriteInLogFile(CStr(retValue) & " kein Maskenname angegeben", Log.TypeFunction.LookupMaskName)
                Return 0
            Case -3
                WriteInLogFile(CStr(retValue) & " kein Arbeitsbereich aktiv", Log.TypeFunction.LookupMaskName)
                Return 0
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.LookupMaskName)
                Return 0
        End Select

Exit_:
        Exit Function

err_:
        ELO_LookupMaskName = 0
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
	End Function

    ''' <summary>
    ''' Maskenamen überprüfen
    ''' </summary>
    Public Function ELO_ReadObjMask(ByVal intMaskNr As Integer) As Boolean
        On Error GoTo err_
        Dim retValue As Integer

        ' Reads the mask with the given number into the client. Only 1 returns True; -3, -2 and -1
        ' each return False with their own log text.
        retValue = objELO.ReadObjMask(intMaskNr)

        Select Case retValue
            Case -3
                WriteInLogFile(CStr(retValue) & " kein Arbeitsbereich aktiv", Log.TypeFunction.ReadObjMask)
                Return False
            Case -2
                WriteInLogFile(CStr(retValue) & " ungültiger Wert für die Maskennummer", Log.TypeFunction.ReadObjMask)
                Return False
            Case -1
                WriteInLogFile(CStr(retValue) & " Fehler beim Lesen der Datenbank", Log.TypeFunction.ReadObjMask)
                Return False
            Case 1
                WriteInLogFile(CStr(retValue) & " ok", Log.TypeFunction.ReadObjMask)
                Return True
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.ReadObjMask)
                Return False
        End Select

Exit_:
        Exit Function

err_:
        ELO_ReadObjMask = False
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
	End Function

    ''' <summary>
    ''' Maskenbenennung überprüfen
    ''' </summary>
    Public Function ELO_WriteObjMask() As Boolean
        On Error GoTo err_
        Dim retValue As Integer

        ' Called without arguments, so it acts on whatever mask the client currently holds. It
        ' uses the same code texts as ELO_ReadObjMask.
        retValue = objELO.WriteObjMask

        Select Case retValue
            Case -3
                WriteInLogFile(CStr(retValue) & " kein Arbeitsbereich aktiv", Log.TypeFunction.WriteObjMask)
                Return False
            Case -2
                WriteInLogFile(CStr(retValue) & " ungültiger Wert für die Maskennummer", Log.TypeFunction.WriteObjMask)
                Return False
            Case -1
                WriteInLogFile(CStr(retValue) & " Fehler beim Lesen der Datenbank", Log.TypeFunction.WriteObjMask)
                Return False
            Case 1
                WriteInLogFile(CStr(retValue) & " ok", Log.TypeFunction.WriteObjMask)
                Return True
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.WriteObjMask)
                Return False
        End Select

Exit_:
        Exit Function

err_:
        ELO_WriteObjMask = False
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
	End Function

    ''' <summary>
    ''' ein Ansichtsfenster in ELO wählen
    ''' </summary>
    Public Function ELO_SelectView(ByVal intType As TypeElo_SelectView) As Byte
        On Error GoTo err_
        ' The requested view number is logged before the call, so the log shows the request even
        ' if the call then raises.
        WriteInLogFile("Ansicht " & CInt(intType), Log.TypeFunction.SelectView)
        Dim retValue As Integer
        ' View 0 is sent as a call with no argument; every other value is passed as the view id.
        If intType = 0 Then
            retValue = objELO.SelectView()
        Else
            retValue = objELO.SelectView(intType)
        End If


        ' Every branch returns 0, success included, so the outcome reaches callers only through
        ' the log.
        Select Case retValue
            Case -2
                WriteInLogFile(CStr(retValue) & " ungültiger Wert für ViewID", Log.TypeFunction.SelectView)
                Return 0
            Case -1
                WriteInLogFile(CStr(retValue) & " kein Arbeitsbereich aktiv", Log.TypeFunction.SelectView)
                Return 0
            Case 1
                WriteInLogFile(CStr(retValue) & " ok", Log.TypeFunction.SelectView)
                Return 0
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.SelectView)
                Return 0
        End Select

Exit_:
        Exit Function

err_:
        ELO_SelectView = 0
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
    End Function

    ''' <summary>
    ''' ein ELO-Dialogelement oder Menüpunkt aufrufen
    ''' </summary>
    Public Function ELO_ClickOn(ByVal intType As TypeELO_ClickOn) As Boolean
        On Error GoTo err_
        Dim retValue As Integer

        ' Each enum member sends its own name as the component string. An out-of-range value
        ' matches no Case, skips the call and leaves retValue at 0, which returns False below.
        Select Case intType
            Case Elo.TypeELO_ClickOn.BtStartSearch
                retValue = objELO.ClickOn("BtStartSearch")
            Case Elo.TypeELO_ClickOn.BtTreePost
                retValue = objELO.ClickOn("BtTreePost")
            Case Elo.TypeELO_ClickOn.mmMultiScan
                retValue = objELO.ClickOn("mmMultiScan")
            Case Elo.TypeELO_ClickOn.mmScanPage
                retValue = objELO.ClickOn("mmScanPage")
            Case Elo.TypeELO_ClickOn.PlpTreePost
                retValue = objELO.ClickOn("PlpTreePost")
            Case Elo.TypeELO_ClickOn.PostCollapse
                retValue = objELO.ClickOn("PostCollapse")
            Case Elo.TypeELO_ClickOn.PostDirectAppend
                retValue = objELO.ClickOn("PostDirectAppend")
            Case Elo.TypeELO_ClickOn.PostExpand
                retValue = objELO.ClickOn("PostExpand")
            Case Elo.TypeELO_ClickOn.PostScan
                retValue = objELO.ClickOn("PostScan")
            Case Elo.TypeELO_ClickOn.PostSelScan
                retValue = objELO.ClickOn("PostSelScan")
            Case Elo.TypeELO_ClickOn.SelPagesize
                retValue = objELO.ClickOn("SelPagesize")
            Case Elo.TypeELO_ClickOn.SelScanner
                retValue = objELO.ClickOn("SelScanner")
        End Select

        ' Only 1 is success. -1 to -5 say why the click could not run, and each returns False.
        Select Case retValue
            Case -1
                WriteInLogFile(CStr(retValue) & " Hauptdialog nicht aktiv", Log.TypeFunction.ClickOn)
                Return False
            Case -2
                WriteInLogFile(CStr(retValue) & " Komponente nicht vorhande", Log.TypeFunction.ClickOn)
                Return False
            Case -3
                WriteInLogFile(CStr(retValue) & " Komponente besitzt keine OnClick-Routine", Log.TypeFunction.ClickOn)
                Return False
            Case -4
                WriteInLogFile(CStr(retValue) & " Komponententyp wird nicht unterstützt", Log.TypeFunction.ClickOn)
                Return False
            Case -5
                WriteInLogFile(CStr(retValue) & " Funktion derzeit nicht aufrufbar (Dialogelement disabled)", Log.TypeFunction.ClickOn)
                Return False
            Case 1
                WriteInLogFile(CStr(retValue) & " ok", Log.TypeFunction.ClickOn)
                Return True
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.ClickOn)
                Return False
        End Select

Exit_:
        Exit Function

err_:
        ELO_ClickOn = False
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
    End Function
    ''' <summary>
    ''' Funktion vorhanden seit 6.0.4
    ''' Bringt ELO in den Vordergrund
    ''' </summary>
    Public Function ELO_BringToFront() As Boolean
        On Error GoTo err_
        ' The client's return value is not read, so True means only that the call did not raise.
        objELO.BringToFront()
        Return True
Exit_:
        Exit Function

err_:
        ELO_BringToFront = False
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
    End Function

    ''' <summary>
    ''' startet die Suche mit den entsprechenden Einstellungen und fügt die gefundene Objekte zur Selektion hinzu
    ''' </summary>
	Public Function ELO_DoSearch() As Integer
		On Error GoTo err_
		Dim retValue As Integer
		retValue = CInt(objELO.DoSearch)

		' A non-negative result is the hit count and is returned. -1 and any other negative value
		' return 0, the same as a search with no hits.
		Select Case retValue
			Case Is >= 0
                WriteInLogFile(CStr(retValue) & " gefundene Einträge", Log.TypeFunction.DoSearch)
                Return retValue
            Case -1
                WriteInLogFile(CStr(retValue) & " kein Arbeitsbereich aktiv", Log.TypeFunction.DoSearch)
                Return 0
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.DoSearch)
                Return 0
        End Select

Exit_:
        Exit Function

err_:
        ELO_DoSearch = 0
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
	End Function

    ''' <summary>
    ''' startet die Suche mit den entsprechenden Einstellungen und fügt die gefundene Objekte zur Selektion hinzu
    ''' </summary>
    Public Function ELO_DoInvisibleSearch() As Integer
		On Error GoTo err_
		Dim retValue As Integer
        ' Same count mapping as ELO_DoSearch, but it calls DoInvisibleSearch and logs under its
        ' own category.
        retValue = CInt(objELO.DoInvisibleSearch)

		Select Case retValue
			Case Is >= 0
                WriteInLogFile(CStr(retValue) & " gefundene Einträge", Log.TypeFunction.DoInvisibleSearch)
                Return retValue
            Case -1
                WriteInLogFile(CStr(retValue) & " kein Arbeitsbereich aktiv", Log.TypeFunction.DoInvisibleSearch)
                Return 0
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.DoInvisibleSearch)
                Return 0
        End Select

Exit_:
        Exit Function

err_:
        ELO_DoInvisibleSearch = 0
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
	End Function

    ''' <summary>
    ''' startet die Suche mit den entsprechenden Einstellungen und fügt die gefundene Objekte zur Selektion hinzu
    ''' </summary>
	Public Function ELO_DoSearchSel(ByVal strValue As String) As Integer
		On Error GoTo err_
		Dim retValue As Integer
        ' strValue is passed unchanged. The result mapping is the same as in ELO_DoSearch, so 0
        ' covers both "no hits" and every error.
        retValue = CInt(objELO.DoSearchSel(strValue))

		Select Case retValue
			Case Is >= 0
                WriteInLogFile(CStr(retValue) & " gefundene Einträge", Log.TypeFunction.DoSearchSel)
                Return retValue
            Case -1
                WriteInLogFile(CStr(retValue) & " kein Arbeitsbereich aktiv", Log.TypeFunction.DoSearchSel)
                Return 0
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.DoSearchSel)
                Return 0
        End Select

Exit_:
        Exit Function

err_:
        ELO_DoSearchSel = 0
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
	End Function

    ''' <summary>
    ''' startet die Suche mit den entsprechenden Einstellungen und fügt die gefundene Objekte zur Selektion hinzu
    ''' </summary>
    Public Function ELO_DoSearchEx(ByVal strValue As String, ByVal blnNeueListe As Boolean) As Integer
        On Error GoTo err_
        Dim retValue As Integer
        ' blnNeueListe is sent as 1 when True and 0 when False. The count mapping below matches
        ' the other search wrappers.
        If blnNeueListe = True Then
            retValue = CInt(objELO.DoSearchEx(strValue, 1))
        Else
            retValue = CInt(objELO.DoSearchEx(strValue, 0))
        End If

        Select Case retValue
            Case Is >= 0
                WriteInLogFile(CStr(retValue) & " gefundene Einträge", Log.TypeFunction.DoSearchEx)
                Return retValue
            Case -1
                WriteInLogFile(CStr(retValue) & " kein Arbeitsbereich aktiv", Log.TypeFunction.DoSearchEx)
                Return 0
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.DoSearchEx)
                Return 0
        End Select

Exit_:
        Exit Function

err_:
        ELO_DoSearchEx = 0
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
    End Function

    ''' <summary>
    ''' Scanvorgang starten
    ''' </summary>
    Public Function ELO_StartScan(ByVal intStapelOderEinzel As Integer, ByVal intScanProfil As Integer) As Boolean
        On Error GoTo err_
        Dim retValue As Integer
        ' Both integers are passed unchanged. Only 1 returns True, -1 means no active workspace,
        ' and any other value is logged as unknown.
        retValue = objELO.StartScan(intStapelOderEinzel, intScanProfil)

        Select Case retValue
            Case -1
                WriteInLogFile(CStr(retValue) & " kein Arbeitsbereichaktiv", Log.TypeFunction.StartScan)
                Return False
            Case 1
                WriteInLogFile(CStr(retValue) & " ok", Log.TypeFunction.StartScan)
                Return True
            Case Else
                WriteInLogFile(CStr(retValue) & " unbekannter Rückgabewert", Log.TypeFunction.StartScan)
                Return False
        End Select

Exit_:
        Exit Function

err_:
        ELO_StartScan = False
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
    End Function

    ''' <summary>
    ''' Funktion liest das gewünschte Attribut aus
    ''' </summary>
    Public Function ELO_GetObjAttribKey(ByVal AttribNo As Integer) As String
        On Error GoTo err_
        ' Assigning to the function name sets the return value, which the next line logs. Unlike
        ' ELO_GetTreePath, nothing is filtered.
        ELO_GetObjAttribKey = objELO.GetObjAttribKey(AttribNo)
        WriteInLogFile(ELO_GetObjAttribKey, Log.TypeFunction.GetObjAttribKey)
Exit_:
        Exit Function
err_:
        ELO_GetObjAttribKey = ""
        Log.RunErrMsg(VB.Err.Source, CStr(VB.Err.Number), CStr(VB.Err.Erl), VB.Err.Description)
        Resume Exit_
	End Function
    ''' <remarks>richtet sich nach Property ELO_MaskFlag
    ''' MaskFlag := 8 Original-Maske (w)
    ''' MaskFlag := 0 Reserviert (w)
    ''' MaskFlag := 1 Kopiermodus 1 (w)
    ''' MaskFlag := 2 Kopiermodus 2 (w)
    ''' MaskFlag := 3 Kopiermodus 3 (w)
    ''' MaskFlag := 4 Kopiermodus 4 (w)
    ''' MaskFlag := 5 Kopiermodus 5 (w)
    ''' MaskFlag := 6 Kopiermodus 6 (w) 
    ''' </remarks>
    Public Property ELO_MaskFlags() As Integer
        Get
            ' None of the properties below has an error trap, so a failing or missing client
            ' member raises straight to the caller.
            Return objELO.MaskFlags()
        End Get
        Set(ByVal Value As Integer)
            ' The value is written through unchanged; the comment above lists which flag numbers
            ' the client expects.
            objELO.MaskFlags = Value
        End Set
    End Property
    ''' <summary>
    ''' Kann in gesetzt werden, um bestimmte Masken zu identifizieren und entsprechend zu verarbeiten
    ''' </summary>
    ''' <remarks>muss zuvor mit Objektattributen belegt werden</remarks>
    Public Property ELO_ObjMaskNo() As Integer
        Get
            ' Reads and writes go straight to the client's ObjMaskNo with no caching.
            ELO_ObjMaskNo = objELO.ObjMaskNo
        End Get
        Set(ByVal Value As Integer)
            objELO.ObjMaskNo = Value
        End Set
    End Property
    ''' <summary>
    ''' Enthält nach der Funktion ELO_PrepareObject den Namen der zu benutzenden Maske. Bitte beachten Sie dabei, dass die Maskenbezeichnung in ELO bis zu 50 Zeichen lang sein kann und somit auch Umlaute enthalten darf, die Maskennamenim Menüstruktur der ELO-Software aber auf 40 reduziertund evt. ASCII-konvertiert werden. Es hat sich bewährt, bei der Überprüfung auf einen definierten Maskennamen nur die ersten 20 Zeichen mit einander zu vergleichen. Eventuell ist es notwendig, die Bezeichnung mit dem Kürzel der Ablage zu kombinieren und erst danach die Zeichenvergleich vorzunehmen.
    ''' </summary>
    ''' <remarks>An dieser Eigenschaft/Variable können Sie das Abfragen oder Setzen. Wird der Maskenname von Ihnen abgefragt, ist bei Verwendung von Umlauten darauf zu achten, welchen Zeichensatz man zu Anzeigezwecken verwendet. Die ELO-Software verwendet den ANSI-Zeichensatz ("Windows-Codeseite", z.B. CP42-1252), während VBScript in der DOS-Box normalerweise den OEM-Zeichensatz verwendet.</remarks>
    Public Property ELO_ObjMaskName() As String
        Get
            ' Maps to the client member ObjMName, not a member named ObjMaskName.
            Return objELO.ObjMName
        End Get
        Set(ByVal Value As String)
            objELO.ObjMName = Value
        End Set
    End Property
    ''' <summary>
    ''' Entspricht dem Inhalt des Felds "Bemerkung" der Statusseite und lässt sich somit abfragen wie auch setzen.
    ''' </summary>
    Public Property ELO_ObjMemo() As String
        Get
            ' Pass-through to the client's ObjMemo.
            Return objELO.ObjMemo
        End Get
        Set(ByVal Value As String)
            objELO.ObjMemo = Value
        End Set
    End Property
    ''' <summary>
    ''' Entspricht dem Inhalt der Kurzzeichen auf der ersten Zeile der Statusseite und lässt sich somit abfragen wie auch setzen.
    ''' </summary>
    Public Property ELO_ObjShort() As String
        Get
            ' Pass-through to the client's ObjShort.
            Return objELO.ObjShort
        End Get
        Set(ByVal Value As String)
            objELO.ObjShort = Value
        End Set
    End Property

    ''' <summary>
    ''' Setzt das Datum des letzten Bearbeitungszeitpunkts
    ''' </summary>
    ''' <remarks>muss im VB-Tastenformat übergeben werden</remarks>
    Public Property ELO_ObjXDate() As String
        Get
            Return objELO.ObjXDate
        End Get
        Set(ByVal Value As String)
            ' A value that IsDate rejects is ignored without an error or a log entry, so the
            ' client keeps its previous date.
            If IsDate(Value) = True Then
                objELO.ObjXDate = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Pfad der "aktuellen Postdatei".
    ''' </summary>
    ''' <remarks>Der Pfad wird ermittelt, wenn die Postboxansicht im Hintergrund vom Benutzer oder über einen Add-In geöffnet wird.</remarks>
    Public Property ELO_ActivePostFile() As String
        Get
            ' Pass-through in both directions. The client alone decides what the current postbox
            ' file is.
            Return objELO.ActivePostFile
        End Get
        Set(ByVal Value As String)
            objELO.ActivePostFile = Value
        End Set
    End Property

End Module
