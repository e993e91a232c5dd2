' Lets a COM host drive the Elo archive calls for three masks, Debitor, Kreditor and EvrovanWord.
' It indexes the current postbox document, files it into a year, area and register folder, runs
' searches, changes one field value across all three masks, and opens search and scan forms. A
' session starts with Archivierung_Starten, which logs in and stores the versioning flag. Filing
' is a pair of calls: a Verschlagworten method fills the fields, then the matching Ablegen method
' moves the document. With versioning on, the Debitor and Kreditor Verschlagworten methods store
' the id of an existing document the user picks. The matching Ablegen method then adds the postbox
' file as a new version of it and resets the id. Most methods log a begin and an end entry and
' catch errors through Log.RunErrMsg instead of throwing.
#Region " Imports"
Imports System.IO
#End Region

''' <summary>
''' The three Guid constants below are the class, interface and event ids of the COM registration,
''' and COM clients bind to those exact values. The class itself holds only the two versioning
''' fields. Everything else it reads or writes lives in Elo, Log, Struct and Funktionen.
''' </summary>
<ComClass(EloRemote.ClassId, EloRemote.InterfaceId, EloRemote.EventsId)> _
Public Class EloRemote


#Region " Aufzählungen"

    ''' <summary>
    ''' Selects the document kind for the Debitor methods. Ablegen_Debitor maps each value to the
    ''' name of its area folder. CheckDebitorVersionExists maps it to the search criteria and to the
    ''' folder text that a hit's path must contain. A value outside 0 to 9 matches no Case: the area
    ''' name stays empty in Ablegen_Debitor, and the folder text stays "undefiniert" in the version
    ''' check.
    ''' </summary>
    Public Enum AblageortDebitor
        RECHNUNG = 0
        MAHNUNG = 1
        ANGEBOT = 2
        GUTSCHRIFT = 3
        LIEFERSCHEIN = 4
        AUFTRAGSBESTÄTIGUNG = 5
        BLANKETT = 6
        MATERIALBEDARFSLISTE = 7
        KUNDENDIENSTBERICHT = 8
        ARBEITSAUFTRÄGE = 9
    End Enum

    ''' <summary>
    ''' Same role for the Kreditor methods, but with its own numbering. For example, RECHNUNG is 1
    ''' here and 0 in AblageortDebitor, so a number meant for one enum picks a different kind in the
    ''' other.
    ''' </summary>
    Public Enum AblageortKreditor
        BESTELLUNG = 0
        RECHNUNG = 1
        LIEFERSCHEIN = 2
        GUTSCHRIFTEN = 3
        MAHNUNG = 4
    End Enum

    ''' <summary>
    ''' Names the field that Feldinhalt_Aendern changes. The enum number is not a slot index; the
    ''' slot is chosen per mask. RechNr (12), for example, is slot 4 in Kreditor and slot 10 in
    ''' Debitor. KzBez and Bez stand for the short name and the memo, not for attribute slots.
    ''' </summary>
    Public Enum FeldName
        PNr = 0
        KzBez = 1
        Bez = 2
        KdNr = 3
        KdRefNr = 4
        AngNr = 5
        ABNr = 6
        BlNr = 7
        GsNr = 8
        LsNr = 9
        MahnNr = 10
        MBLNr = 11
        RechNr = 12
        BestNr = 13
        BelNr = 14
    End Enum

    ''' <summary>
    ''' Taken by Archivierung_Stoppen, which maps each value to the matching Elo.TypeELO_Logout
    ''' value. Archivierung_Starten uses LOGOUTNOQUIT on its own when a new login replaces an older
    ''' session.
    ''' </summary>
    Public Enum Typ
        LOGOUT = 0
        LOGOUTNOQUIT = 1
    End Enum

    ''' <summary>
    ''' Chooses the Elo.ELO_Init mode in Archivierung_Starten. Its numbers show up in the log as
    ''' 0=Office/1=Professional.
    ''' </summary>
    Public Enum Version
        OFFICE = 0
        PROFESSIONAL = 1
    End Enum

    ''' <summary>
    ''' Used by Archivierung_Starten. Fensterdarstellung takes a plain Integer but relies on the
    ''' same 0, 1 and 2 numbering.
    ''' </summary>
    Public Enum WindowState
        MAXIMIZE = 0
        MINIMIZE = 1
        NORMAL = 2
    End Enum

#End Region

    '############################################################
    '############### Registry-ID für diese Assembly #############
    '############################################################
    Public Const ClassId As String = "66A6AE38-AAE4-45D0-B744-7360C65D8126"
    Public Const InterfaceId As String = "817AA4B4-E32A-42A6-BC47-CD37D17C1378"
    Public Const EventsId As String = "0352A862-BCB7-4EF1-9939-176C9EEA345F"


    ''' <summary>
    ''' Set only by Archivierung_Starten. When True, Verschlagworten_Debitor and
    ''' Verschlagworten_Kreditor run the version check. Ablegen_Debitor and Ablegen_Kreditor can
    ''' then file the postbox file as a new version instead of moving it.
    ''' </summary>
    Private _ELOVersionierungAktiv As Boolean = False
    ''' <summary>
    ''' Object id of the document to which the next Ablegen_Debitor or Ablegen_Kreditor call adds a
    ''' version. 0 means the postbox document is moved into the folder tree instead. It is written
    ''' by the Verschlagworten methods and set back to 0 right after a version has been added.
    ''' </summary>
    Private _ELOCurrentVersionDocObjectId As Integer = 0
    '############################################################
    '############### Ctor #######################################
    '############################################################
    Sub New()
        ' Application.EnableVisualStyles only affects controls created after it runs. Calling it
        ' in the constructor means every form this instance opens later uses visual styles.
        System.Windows.Forms.Application.EnableVisualStyles()
    End Sub


#Region " Postbox"

    ''' <summary>
    ''' Treats any positive result of Elo.ELO_UpdatePostbox as a postbox that still holds documents
    ''' and returns False. Zero or a negative result gives True. With blnMsgBox True the user also
    ''' gets a critical message box. An error also yields False, so a caller cannot tell a failed
    ''' check from a full postbox except through the log.
    ''' </summary>
    Public Function IsPostboxLeer(Optional ByVal blnMsgBox As Boolean = False) As Boolean

        On Error GoTo Err_Routine

        Dim strProcName As String = "IsPostboxLeer"
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)
        ' The return value of ELO_UpdatePostbox is used only here. The Verschlagworten and Ablegen
        ' methods call it as well but ignore what it returns.
        If Elo.ELO_UpdatePostbox > 0 Then
            IsPostboxLeer = False

            If blnMsgBox = True Then
                MsgBox("Es können keine Dokumente archiviert werden." & vbNewLine & vbNewLine _
                & "Vermutlich befinden sich noch Dokumente in der Postbox." & vbNewLine _
                & "Die Postbox muß vor der Archivierung immer leer sein.", MsgBoxStyle.Critical, "!!! ACHTUNG !!!")
            End If
        Else
            IsPostboxLeer = True
        End If


Exit_Function:
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)
        Exit Function

Err_Routine:
        IsPostboxLeer = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Function


    End Function

#End Region

#Region " Verschlagworten"

    'Prüft ob die angegebene Version (vor dem Verschlagworten/Ablegen) bereits im Archiv existiert. Bei mehreren möglichen Versionen kann eine ausgewählt werden/möglich ist auch die Option "Neue Version anlegen".
    'Übergeben wird die ObjectID der Vaterversion, die entsprechende ObjectID kann den Parameter ELOCurrentVersionDocObjectId übergeben werden.
    Public Function CheckDebitorVersionExists( _
            ByVal intType As AblageortDebitor, _
            Optional ByVal strPNr As String = "", _
            Optional ByVal strKzBez As String = "", _
            Optional ByVal strBez As String = "", _
            Optional ByVal strKdNr As String = "", _
            Optional ByVal strKdRefNr As String = "", _
            Optional ByVal strAngNr As String = "", _
            Optional ByVal strABNr As String = "", _
            Optional ByVal strBlNr As String = "", _
            Optional ByVal strGsNr As String = "", _
            Optional ByVal strLsNr As String = "", _
            Optional ByVal strMahnNr As String = "", _
            Optional ByVal strMBLNr As String = "", _
            Optional ByVal strRechNr As String = "", _
            Optional ByVal strDatum As String = "") As Integer
        ' Returns the object id the user picked, or 0. Zero covers several cases: a required
        ' number for intType is empty, no hit lies under the expected folder, the dialog is closed
        ' without OK or without a selection, or an error occurs. The search and the checks of each
        ' hit prepare and load objects in Elo, so calling this replaces whatever object was
        ' prepared before.
        On Error GoTo Err_Routine

        Dim strProcName As String = "CheckDebitorVersionExists"
        Dim outObjectID As Integer = 0
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)

        ' Stays "undefiniert" only if intType matches no Case. It is still used as the folder text
        ' in that case, so a hit is kept only if its path contains that word.
        Dim strFieldMask As String = "undefiniert"
        'Suchen


        Dim intMask As Integer = Elo.ELO_LookupMaskName("Debitor")


        'Statusnummer von Status bestimmen
        Dim SearchMask As String
        ' Index of the attribute whose key is DEBSTATUS. It stays 0 if the mask cannot be read or
        ' no key in 11 to 40 matches. The scan starts at 11 because slots 0 to 10 hold the fixed
        ' number fields blanked below.
        Dim intBuffStatus As Integer = 0
        If Elo.ELO_ReadObjMask(intMask) Then
            'Statusindex bestimmen:
            For i As Integer = 11 To 40
                SearchMask = Elo.ELO_GetObjAttribKey(i)
                If SearchMask IsNot Nothing AndAlso SearchMask = "DEBSTATUS" Then
                    intBuffStatus = i
                    Exit For
                End If
            Next
        End If
        ' Prepares a fresh search object for the Debitor mask with mode -3. The short name, memo,
        ' slots 0 to 10 and the status slot are then blanked. Only the criteria set in the Case
        ' below narrow the search.
        Dim intBuff As Integer = Elo.ELO_PrepareObjectEx(-3, 0, intMask, False)
        Elo.ELO_ObjShort = ""
        Elo.ELO_ObjMemo = ""
        Elo.ELO_SetObjAttrib(0, "") 'PNr
        Elo.ELO_SetObjAttrib(1, "") 'KdNr
        Elo.ELO_SetObjAttrib(2, "") 'KdRefNr
        Elo.ELO_SetObjAttrib(3, "") 'AngNr
        Elo.ELO_SetObjAttrib(4, "") 'ABNr
        Elo.ELO_SetObjAttrib(5, "") 'BlNr
        Elo.ELO_SetObjAttrib(6, "") 'GsNr
        Elo.ELO_SetObjAttrib(7, "") 'LsNr
        Elo.ELO_SetObjAttrib(8, "") 'MahnNr
        Elo.ELO_SetObjAttrib(9, "") 'MBLNr
        Elo.ELO_SetObjAttrib(10, "") 'RechNr
        ' Skipped when no DEBSTATUS key was found. Index 0 would otherwise point at the PNr slot
        ' instead of the status.
        If intBuffStatus > 0 Then
            Elo.ELO_SetObjAttrib(intBuffStatus, "") 'Status
        End If

        ' Each Case checks its required values first and leaves through Exit_Function with 0,
        ' before any search, if one is Nothing or empty. Otherwise it writes only the criteria for
        ' that kind. strKzBez, strKdRefNr, strMahnNr and strDatum are accepted but never set as
        ' criteria.
        Select Case intType
            'Angebot
            Case AblageortDebitor.ANGEBOT
                If strPNr Is Nothing OrElse strPNr = "" Then GoTo Exit_Function
                If strAngNr Is Nothing OrElse strAngNr = "" Then GoTo Exit_Function
                Elo.ELO_SetObjAttrib(0, strPNr)
                Log.WriteInLogFile("PNr:" & strPNr, Log.TypeFunction.Log)
                Elo.ELO_SetObjAttrib(3, strAngNr)
                Log.WriteInLogFile("AngNr:" & strAngNr, Log.TypeFunction.Log)
                strFieldMask = "Angebote"
                'Gutschrift
            Case AblageortDebitor.GUTSCHRIFT
                If strGsNr Is Nothing OrElse strGsNr = "" Then GoTo Exit_Function
                Elo.ELO_SetObjAttrib(6, strGsNr)
                Log.WriteInLogFile("GsNr:" & strGsNr, Log.TypeFunction.Log)
                strFieldMask = "Gutschriften"
                'Lieferschein
            Case AblageortDebitor.LIEFERSCHEIN
                If strLsNr Is Nothing OrElse strLsNr = "" Then GoTo Exit_Function
                Elo.ELO_SetObjAttrib(7, strLsNr)
                Log.WriteInLogFile("LsNr:" & strLsNr, Log.TypeFunction.Log)
                strFieldMask = "Lieferscheine"
                'Rechnung
            Case AblageortDebitor.RECHNUNG
                If strRechNr Is Nothing OrElse strRechNr = "" Then GoTo Exit_Function
                Elo.ELO_SetObjAttrib(10, strRechNr)
                Log.WriteInLogFile("RechNr:" & strRechNr, Log.TypeFunction.Log)
                strFieldMask = "Rechnungen"
                'Mahnung
            Case AblageortDebitor.MAHNUNG
                ' A dunning letter is matched by customer number in slot 1 plus the memo text
                ' strBez, not by strMahnNr. Both must be non-empty.
                If strKdNr Is Nothing OrElse strKdNr = "" Then GoTo Exit_Function
                If strBez Is Nothing OrElse strBez = "" Then GoTo Exit_Function
                Elo.ELO_SetObjAttrib(1, strKdNr)
                Log.WriteInLogFile("KdNr:" & strKdNr, Log.TypeFunction.Log)
                Elo.ELO_ObjMemo = strBez
                Log.WriteInLogFile("Memo:" & strBez, Log.TypeFunction.Log)
                strFieldMask = "Mahnungen"
                'Auftragsbestätigung
            Case AblageortDebitor.AUFTRAGSBESTÄTIGUNG
                If strABNr Is Nothing OrElse strABNr = "" Then GoTo Exit_Function
                Elo.ELO_SetObjAttrib(4, strABNr)
                Log.WriteInLogFile("ABNr:" & strABNr, Log.TypeFunction.Log)
                strFieldMask = "Auftragsbestätigungen"
                'Blankett
            Case AblageortDebitor.BLANKETT
                If strBlNr Is Nothing OrElse strBlNr = "" Then GoTo Exit_Function
                Elo.ELO_SetObjAttrib(5, strBlNr)
                Log.WriteInLogFile("BlNr:" & strBlNr, Log.TypeFunction.Log)
                strFieldMask = "Blankett"
                'Materialbedarfsliste
            Case AblageortDebitor.MATERIALBEDARFSLISTE
                If strMBLNr Is Nothing OrElse strMBLNr = "" Then GoTo Exit_Function
                Elo.ELO_SetObjAttrib(9, strMBLNr)
                Log.WriteInLogFile("MBLNr:" & strMBLNr, Log.TypeFunction.Log)
                strFieldMask = "Materialbedarfslisten"
                'Kundendienstbericht
            Case AblageortDebitor.KUNDENDIENSTBERICHT
                ' Service reports need both PNr and KdNr and match on slots 0 and 1 together.
                If strPNr Is Nothing OrElse strPNr = "" Then GoTo Exit_Function
                If strKdNr Is Nothing OrElse strKdNr = "" Then GoTo Exit_Function
                Elo.ELO_SetObjAttrib(0, strPNr)
                Log.WriteInLogFile("PNr:" & strPNr, Log.TypeFunction.Log)
                Elo.ELO_SetObjAttrib(1, strKdNr)
                Log.WriteInLogFile("KdNr:" & strKdNr, Log.TypeFunction.Log)
                strFieldMask = "Kundendienstberichte"
            ' Work orders search slot 4, the same slot as order confirmations. Only the folder
            ' text "Arbeitsaufträge" in the path check tells the two kinds apart.
            Case AblageortDebitor.ARBEITSAUFTRÄGE
                If strABNr Is Nothing OrElse strABNr = "" Then GoTo Exit_Function
                Elo.ELO_SetObjAttrib(4, strABNr)
                Log.WriteInLogFile("ABNr:" & strABNr, Log.TypeFunction.Log)
                strFieldMask = "Arbeitsaufträge"
        End Select

        ' Runs the search without showing a result list and returns the hit count. A count of 0 or
        ' less skips straight to the "nothing found" log entry, and the result stays 0.
        intBuff = Elo.ELO_DoInvisibleSearch()
        Log.WriteInLogFile("Debitoren gefunden: " & intBuff, Log.TypeFunction.Log)

        'Matches auswerten
        If intBuff > 0 Then
            Dim lSuchTrefferNow As New List(Of ELODokumentBase)
            Dim intValueTest As Integer
            'Jedes Treffer einzeln Prüfen auf NamedValue-Treffer
            For i As Integer = 0 To intBuff - 1 Step 1
                ' Each hit id is fetched with i added to the constant 268435456.
                ' Feldinhalt_Aendern, after ELO_DoSearchEx, passes the plain index instead.
                intValueTest = Elo.ELO_GetEntryId(268435456 + i)
                ' A hit is dropped without notice if its id is not positive, ELO_GotoId fails, or
                ' it cannot be loaded into the Debitor mask. Loading it also makes ELO_ObjShort
                ' and ELO_ObjXDate, read further down, refer to this hit.
                If intValueTest > 0 Then
                    If Elo.ELO_GotoId(intValueTest) > 0 Then
                        'prüfen ob es sich wirklich um ein Debitoren element handelt            
                        If Elo.ELO_PrepareObjectEx(intValueTest, 0, intMask, False) > 0 Then
                            'Standort prüfen
                            Dim strPfad As String = Elo.ELO_GetTreePath(Elo.TypeGetTreePathMode.Kurzbezeichnung, 1000)
                            ' A path that is Nothing or empty drops the hit.
                            If Not strPfad Is Nothing Then
                                If strPfad.Length > 0 Then
                                    'Prüfen ob der Standort des Doks auch richtig ist.
                                    If strPfad.ToUpper.IndexOf(strFieldMask.ToUpper) > 0 Then
                                        ' Both sides are upper-cased, so "RECHNUNGEN" and
                                        ' "Rechnungen" match. IndexOf > 0 rejects a match that
                                        ' starts at the very first character of the path. For
                                        ' RECHNUNG, a hit whose path runs through Debitoren and
                                        ' then Rechnungen is kept, while one under Mahnungen is
                                        ' not.
                                        Dim LSuchTref As New ELODokumentBase
                                        LSuchTref.ObjectID = intValueTest
                                        LSuchTref.Kurzbezeichnung = Elo.ELO_ObjShort
                                        LSuchTref.Datum = Elo.ELO_ObjXDate
                                        LSuchTref.TreePath = strPfad
                                        lSuchTrefferNow.Add(LSuchTref)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next  'Next übergeordnetes For
            ' The selection dialog opens only if at least one hit passed every check. With no kept
            ' hit, the result stays 0 without asking the user.
            If lSuchTrefferNow.Count > 0 Then
                ' ShowDialog blocks until the form is closed. Afterwards DialogResult and
                ' AuswahlEloDoc are read from the closed form. Only OK together with a non-Nothing
                ' AuswahlEloDoc sets the result.
                Dim frmELODokSel As New frmELODokumentAuswahl(lSuchTrefferNow)
                frmELODokSel.ShowDialog()

                If frmELODokSel.DialogResult = System.Windows.Forms.DialogResult.OK Then
                    If Not frmELODokSel.AuswahlEloDoc Is Nothing Then
                        outObjectID = frmELODokSel.AuswahlEloDoc.ObjectID
                    End If
                End If

            End If

        Else
            Log.WriteInLogFile("Keine Dokumente zur angegebenen Nummer gefunden.", Log.TypeFunction.Log)

        End If


Exit_Function:
        ' The normal end, the early exits for missing input and the error path all resume here.
        ' outObjectID is therefore the result in every case, and it is still 0 unless a document
        ' was picked.
        CheckDebitorVersionExists = outObjectID
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)
        Exit Function

Err_Routine:
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Function
    End Function
    ''' <summary>
    ''' Fills the Debitor fields of the current postbox document, after a version check when
    ''' versioning is on. The result is True on every path, including after an error, so success or
    ''' failure shows only in the log. intType is used only by the version check; the eleven slots
    ''' are filled from all the parameters whatever the kind is.
    ''' </summary>
    Public Function Verschlagworten_Debitor( _
            Optional ByVal strPNr As String = "", _
            Optional ByVal strKzBez As String = "", _
            Optional ByVal strBez As String = "", _
            Optional ByVal strKdNr As String = "", _
            Optional ByVal strKdRefNr As String = "", _
            Optional ByVal strAngNr As String = "", _
            Optional ByVal strABNr As String = "", _
            Optional ByVal strBlNr As String = "", _
            Optional ByVal strGsNr As String = "", _
            Optional ByVal strLsNr As String = "", _
            Optional ByVal strMahnNr As String = "", _
            Optional ByVal strMBLNr As String = "", _
            Optional ByVal strRechNr As String = "", _
            Optional ByVal strDatum As String = "", _
            Optional ByVal PDFArchivierung As Boolean = False, _
            Optional ByVal intType As AblageortDebitor = AblageortDebitor.RECHNUNG) As Boolean

        On Error GoTo Err_Routine

        Dim strProcName As String = "Verschlagworten_Debitor"
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)
        Dim intMask As Integer
        intMask = Elo.ELO_LookupMaskName("Debitor")
        ' A mask id of 0 counts as not found. Err.Raise jumps to Err_Routine, which logs the error
        ' and still returns True.
        If intMask = 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.FunctionBegin)
            Err.Raise(9999)
        Else
            Dim intBuff As Integer

            ' The version check runs before ELO_UpdatePostbox and before the new object is
            ' prepared. The check itself prepares and loads other objects, and running it here
            ' keeps it from overwriting the fields set below. Its result replaces any id left from
            ' an earlier call.
            If _ELOVersionierungAktiv = True Then
                _ELOCurrentVersionDocObjectId = CheckDebitorVersionExists(intType, strPNr, strKzBez, strBez, strKdNr, strKdRefNr, strAngNr, strABNr, strBlNr, strGsNr, strLsNr, strMahnNr, strMBLNr, strRechNr, strDatum)
            End If
            Elo.ELO_UpdatePostbox()

            ' With PDF archiving the object is prepared with ELO_PrepareObject(0, 4, ...) and
            ' ELO_AddPostboxFile is skipped later. Otherwise ELO_PrepareObjectEx(-1, 0, mask,
            ' True) prepares it, and ELO_AddPostboxFile("") is called once the fields are set.
            If PDFArchivierung = True Then
                intBuff = Elo.ELO_PrepareObject(0, 4, intMask, False)
            Else
                intBuff = Elo.ELO_PrepareObjectEx(-1, 0, intMask, True)
            End If

            Log.WriteInLogFile("intBuff=" & intBuff, Log.TypeFunction.Log)

            'intBuff schliesst die Fälle -5;-7 (EnterAttribDialog) ein, da keine Werte in obj oder Attrib-Felder eingetragen werden
            If intBuff > 0 Or intBuff = -5 Or intBuff = -7 Then
                ' Every parameter is written into its slot, 0 to 10, in a fixed order. An empty
                ' argument therefore writes an empty value rather than leaving a slot unchanged.
                ' The date is handed to ELO_ObjXDate as the string it arrives as.
                Elo.ELO_ObjShort = strKzBez
                Log.WriteInLogFile("setzten von strKzBez=" & strKzBez, Log.TypeFunction.Log)
                Elo.ELO_ObjXDate = strDatum
                Log.WriteInLogFile("setzten von strDatum=" & strDatum, Log.TypeFunction.Log)
                Elo.ELO_ObjMemo = strBez
                Log.WriteInLogFile("setzten von strBez=" & strBez, Log.TypeFunction.Log)
                Dim blnERG As Boolean
                ' Only the Boolean result of each ELO_SetObjAttrib call is logged, not the value.
                ' A False result does not stop the method.
                blnERG = Elo.ELO_SetObjAttrib(0, strPNr)
                Log.WriteInLogFile("setzten von strPNr=" & blnERG, Log.TypeFunction.Log)
                blnERG = Elo.ELO_SetObjAttrib(1, strKdNr)
                Log.WriteInLogFile("setzten von strKdNr=" & blnERG, Log.TypeFunction.Log)
                blnERG = Elo.ELO_SetObjAttrib(2, strKdRefNr)
                Log.WriteInLogFile("setzten von strKdRefNr=" & blnERG, Log.TypeFunction.Log)
                blnERG = Elo.ELO_SetObjAttrib(3, strAngNr)
                Log.WriteInLogFile("setzten von strAngNr=" & blnERG, Log.TypeFunction.Log)
                blnERG = Elo.ELO_SetObjAttrib(4, strABNr)
                Log.WriteInLogFile("setzten von strABNr=" & blnERG, Log.TypeFunction.Log)
                blnERG = Elo.ELO_SetObjAttrib(5, strBlNr)
                Log.WriteInLogFile("setzten von strBlNr=" & blnERG, Log.TypeFunction.Log)
                blnERG = Elo.ELO_SetObjAttrib(6, strGsNr)
                Log.WriteInLogFile("setzten von strGsNr=" & blnERG, Log.TypeFunction.Log)

                blnERG = Elo.ELO_SetObjAttrib(7, strLsNr)
                Log.WriteInLogFile("setzten von strLsNr=" & blnERG, Log.TypeFunction.Log)
                blnERG = Elo.ELO_SetObjAttrib(8, strMahnNr)
                Log.WriteInLogFile("setzten von strMahnNr=" & blnERG, Log.TypeFunction.Log)
                blnERG = Elo.ELO_SetObjAttrib(9, strMBLNr)
                Log.WriteInLogFile("setzten von strMBLNr=" & blnERG, Log.TypeFunction.Log)

                blnERG = Elo.ELO_SetObjAttrib(10, strRechNr)
                Log.WriteInLogFile("setzten von strRechNr=" & blnERG, Log.TypeFunction.Log)
                ' Only the non-PDF path hands the document over with ELO_AddPostboxFile, and it
                ' passes an empty path.
                If PDFArchivierung = False Then
                    blnERG = Elo.ELO_AddPostboxFile("")
                    Log.WriteInLogFile("AddPostboxFile=" & blnERG, Log.TypeFunction.Log)
                End If
            Else
                ' Any other prepare result, including 0 and negatives other than -5 and -7, raises
                ' 9999. That ends in the error path, which still returns True.
                Err.Raise(9999)
            End If

        End If

Exit_Function:
        ' Set to True here as well when the error path resumes at this label.
        Verschlagworten_Debitor = True
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)
        Exit Function

Err_Routine:
        Verschlagworten_Debitor = True
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Function
    End Function

    'Prüft ob die angegebene Version (vor dem Verschlagworten/Ablegen) bereits im Archiv existiert. Bei mehreren möglichen Versionen kann eine ausgewählt werden/möglich ist auch die Option "Neue Version anlegen".
    'Übergeben wird die ObjectID der Vaterversion, die entsprechende ObjectID kann den Parameter ELOCurrentVersionDocObjectId übergeben werden.
    Public Function CheckKreditorVersionExists( _
            ByVal intType As AblageortKreditor, _
            Optional ByVal strPNr As String = "", _
            Optional ByVal strKzBez As String = "", _
            Optional ByVal strBez As String = "", _
            Optional ByVal strKdNr As String = "", _
            Optional ByVal strKdRefNr As String = "", _
            Optional ByVal strBestNr As String = "", _
            Optional ByVal strRechNr As String = "", _
            Optional ByVal strBelNr As String = "", _
            Optional ByVal strLsNr As String = "", _
            Optional ByVal strGsNr As String = "", _
            Optional ByVal strDatum As String = "") As Integer

        ' Works like CheckDebitorVersionExists with the Kreditor mask and slots 0 to 7. Every kind
        ' needs the supplier number in strKdNr, logged as LiefNr, plus one document number. Only
        ' strKdNr, strBestNr, strRechNr, strLsNr and strGsNr are ever set as criteria; the other
        ' parameters are accepted and ignored.
        On Error GoTo Err_Routine

        Dim strProcName As String = "CheckKreditorVersionExists"
        Dim outObjectID As Integer = 0
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)

        Dim strFieldMask As String = "undefiniert"
        'Suchen
        Dim intMask As Integer = Elo.ELO_LookupMaskName("Kreditor")

        'Statusnummer von Status bestimmen
        Dim SearchMask As String
        ' KREDSTATUS is searched from slot 8, right after 7, the last fixed Kreditor slot. It
        ' stays 0 if no key up to 40 matches.
        Dim intBuffStatus As Integer = 0
        If Elo.ELO_ReadObjMask(intMask) Then
            'Statusindex bestimmen:
            For i As Integer = 8 To 40
                SearchMask = Elo.ELO_GetObjAttribKey(i)
                If SearchMask IsNot Nothing AndAlso SearchMask = "KREDSTATUS" Then
                    intBuffStatus = i
                    Exit For
                End If
            Next
        End If

        ' Mode -3 prepares the search object. The short name, memo, slots 0 to 7 and the status
        ' slot are then blanked, so no value from an earlier object narrows the search.
        Dim intBuff As Integer = Elo.ELO_PrepareObjectEx(-3, 0, intMask, False)
        Elo.ELO_ObjShort = ""
        Elo.ELO_ObjMemo = ""
        Elo.ELO_SetObjAttrib(0, "") 'PNr
        Elo.ELO_SetObjAttrib(1, "") 'KdNr
        Elo.ELO_SetObjAttrib(2, "") 'KdRefNr
        Elo.ELO_SetObjAttrib(3, "") 'BestNr
        Elo.ELO_SetObjAttrib(4, "") 'RechNr
        Elo.ELO_SetObjAttrib(5, "") 'BelNr
        Elo.ELO_SetObjAttrib(6, "") 'LsNr
        Elo.ELO_SetObjAttrib(7, "") 'GsNr
        If intBuffStatus > 0 Then
            Elo.ELO_SetObjAttrib(intBuffStatus, "") 'Status
        End If
        Select Case intType
            'Bestellung
            Case AblageortKreditor.BESTELLUNG
                If strKdNr Is Nothing OrElse strKdNr = "" Then GoTo Exit_Function
                If strBestNr Is Nothing OrElse strBestNr = "" Then GoTo Exit_Function
                Elo.ELO_SetObjAttrib(1, strKdNr)
                Log.WriteInLogFile("LiefNr:" & strKdNr, Log.TypeFunction.Log)
                Elo.ELO_SetObjAttrib(3, strBestNr)
                Log.WriteInLogFile("BestNr:" & strBestNr, Log.TypeFunction.Log)
                strFieldMask = "Bestellungen"
                'Rechnung
            Case AblageortKreditor.RECHNUNG
                If strKdNr Is Nothing OrElse strKdNr = "" Then GoTo Exit_Function
                If strRechNr Is Nothing OrElse strRechNr = "" Then GoTo Exit_Function
                Elo.ELO_SetObjAttrib(1, strKdNr)
                Log.WriteInLogFile("LiefNr:" & strKdNr, Log.TypeFunction.Log)
                Elo.ELO_SetObjAttrib(4, strRechNr)
                Log.WriteInLogFile("RechNr:" & strRechNr, Log.TypeFunction.Log)
                strFieldMask = "Rechnungen"
                'Lieferschein
            Case AblageortKreditor.LIEFERSCHEIN
                If strKdNr Is Nothing OrElse strKdNr = "" Then GoTo Exit_Function
                If strLsNr Is Nothing OrElse strLsNr = "" Then GoTo Exit_Function
                Elo.ELO_SetObjAttrib(1, strKdNr)
                Log.WriteInLogFile("LiefNr:" & strKdNr, Log.TypeFunction.Log)
                Elo.ELO_SetObjAttrib(6, strLsNr)
                Log.WriteInLogFile("LsNr:" & strLsNr, Log.TypeFunction.Log)
                strFieldMask = "Lieferscheine"
                'Gutschrift
            Case AblageortKreditor.GUTSCHRIFTEN
                If strKdNr Is Nothing OrElse strKdNr = "" Then GoTo Exit_Function
                If strGsNr Is Nothing OrElse strGsNr = "" Then GoTo Exit_Function
                Elo.ELO_SetObjAttrib(1, strKdNr)
                Log.WriteInLogFile("LiefNr:" & strKdNr, Log.TypeFunction.Log)
                Elo.ELO_SetObjAttrib(7, strGsNr)
                Log.WriteInLogFile("GsNr:" & strGsNr, Log.TypeFunction.Log)
                strFieldMask = "Gutschriften"
                'Mahnung
            Case AblageortKreditor.MAHNUNG
                ' A Kreditor dunning letter uses the same criteria as RECHNUNG: supplier number in
                ' slot 1 and invoice number in slot 4. Only the folder text "Mahnungen" keeps the
                ' two apart in the results.
                If strKdNr Is Nothing OrElse strKdNr = "" Then GoTo Exit_Function
                If strRechNr Is Nothing OrElse strRechNr = "" Then GoTo Exit_Function
                Elo.ELO_SetObjAttrib(1, strKdNr)
                Log.WriteInLogFile("LiefNr:" & strKdNr, Log.TypeFunction.Log)
                Elo.ELO_SetObjAttrib(4, strRechNr)
                Log.WriteInLogFile("RechNr:" & strRechNr, Log.TypeFunction.Log)
                strFieldMask = "Mahnungen"
        End Select

        intBuff = Elo.ELO_DoInvisibleSearch()
        Log.WriteInLogFile("Kreditoren gefunden: " & intBuff, Log.TypeFunction.Log)

        'Matches auswerten
        If intBuff > 0 Then
            Dim lSuchTrefferNow As New List(Of ELODokumentBase)

            Dim intValueTest As Integer
            'Jedes Treffer einzeln Prüfen auf NamedValue-Treffer
            For i As Integer = 0 To intBuff - 1 Step 1
                ' Same handling of hits as in the Debitor check. The id is fetched at the fixed
                ' base plus i, the code goes to it and loads it into the Kreditor mask, then
                ' requires the folder text in its path.
                intValueTest = Elo.ELO_GetEntryId(268435456 + i)
                If intValueTest > 0 Then
                    If Elo.ELO_GotoId(intValueTest) > 0 Then
                        'prüfen ob es sich wirklich um ein Kreditoren element handelt            
                        If Elo.ELO_PrepareObjectEx(intValueTest, 0, intMask, False) > 0 Then

                            'Standort prüfen
                            Dim strPfad As String = Elo.ELO_GetTreePath(Elo.TypeGetTreePathMode.Kurzbezeichnung, 1000)
                            If Not strPfad Is Nothing Then
                                If strPfad.Length > 0 Then
                                    'Prüfen ob der Standort des Doks auch richtig ist.
                                    If strPfad.ToUpper.IndexOf(strFieldMask.ToUpper) > 0 Then
                                        Dim LSuchTref As New ELODokumentBase
                                        LSuchTref.ObjectID = intValueTest
                                        LSuchTref.Kurzbezeichnung = Elo.ELO_ObjShort
                                        LSuchTref.Datum = Elo.ELO_ObjXDate
                                        LSuchTref.TreePath = strPfad
                                        lSuchTrefferNow.Add(LSuchTref)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next  'Next übergeordnetes For

            ' With no kept hit the dialog is skipped and 0 is returned.
            If lSuchTrefferNow.Count > 0 Then
                Dim frmELODokSel As New frmELODokumentAuswahl(lSuchTrefferNow)
                frmELODokSel.ShowDialog()

                If frmELODokSel.DialogResult = System.Windows.Forms.DialogResult.OK Then

                    If Not frmELODokSel.AuswahlEloDoc Is Nothing Then
                        outObjectID = frmELODokSel.AuswahlEloDoc.ObjectID
                    End If
                End If
            End If
        Else
            Log.WriteInLogFile("Keine Dokumente zur angegebenen Nummer gefunden.", Log.TypeFunction.Log)

        End If


Exit_Function:
        ' Every exit path ends here, so the result is the selected id or 0.
        CheckKreditorVersionExists = outObjectID
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)
        Exit Function

Err_Routine:
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Function
    End Function
    ''' <summary>
    ''' Kreditor counterpart of Verschlagworten_Debitor. It uses the same prepare modes, accepts -5
    ''' and -7 as well, and returns True on every path. Slots are 0 PNr, 1 KdNr, 2 KdRefNr, 3
    ''' BestNr, 4 RechNr, 5 BelNr, 6 LsNr and 7 GsNr. The default intType BESTELLUNG matters only
    ''' when versioning is active.
    ''' </summary>
    Public Function Verschlagworten_Kreditor( _
            Optional ByVal strPNr As String = "", _
            Optional ByVal strKzBez As String = "", _
            Optional ByVal strBez As String = "", _
            Optional ByVal strKdNr As String = "", _
            Optional ByVal strKdRefNr As String = "", _
            Optional ByVal strBestNr As String = "", _
            Optional ByVal strRechNr As String = "", _
            Optional ByVal strBelNr As String = "", _
            Optional ByVal strLsNr As String = "", _
            Optional ByVal strGsNr As String = "", _
            Optional ByVal strDatum As String = "", _
            Optional ByVal PDFArchivierung As Boolean = False, _
            Optional ByVal intType As AblageortKreditor = AblageortKreditor.BESTELLUNG) As Boolean

        On Error GoTo Err_Routine

        Dim strProcName As String = "Verschlagworten_Kreditor"
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)

        Dim intMask As Integer
        intMask = Elo.ELO_LookupMaskName("Kreditor")
        ' A mask id of 0 is treated as missing. The raised 9999 is only logged, and the method
        ' still returns True.
        If intMask = 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.FunctionBegin)
            Err.Raise(9999)
        Else
            Dim intBuff As Integer
            ' The check runs before the postbox update and the prepare call, for the same reason
            ' as in Verschlagworten_Debitor: it loads other objects itself.
            If _ELOVersionierungAktiv = True Then
                _ELOCurrentVersionDocObjectId = CheckKreditorVersionExists(intType, strPNr, strKzBez, strBez, strKdNr, strKdRefNr, strBestNr, strRechNr, strBelNr, strLsNr, strGsNr, strDatum)
            End If
            Elo.ELO_UpdatePostbox()

            If PDFArchivierung = True Then
                intBuff = Elo.ELO_PrepareObject(0, 4, intMask, False)
            Else
                intBuff = Elo.ELO_PrepareObjectEx(-1, 0, intMask, True)
            End If

            Log.WriteInLogFile("intBuff=" & intBuff, Log.TypeFunction.Log)
            'intBuff schliesst die Fälle -5;-7 (EnterAttribDialog) ein, da keine Werte in obj oder Attrib-Felder eingetragen werden
            If intBuff > 0 Or intBuff = -5 Or intBuff = -7 Then

                Elo.ELO_ObjShort = strKzBez
                Log.WriteInLogFile("setzten von strstrKzBez=" & strKzBez, Log.TypeFunction.Log)
                Elo.ELO_ObjXDate = strDatum
                Log.WriteInLogFile("setzten von strDatum=" & strDatum, Log.TypeFunction.Log)
                Elo.ELO_ObjMemo = strBez
                Log.WriteInLogFile("setzten von strBez=" & strBez, Log.TypeFunction.Log)
                Dim blnERG As Boolean
                ' All eight slots are written even when an argument is empty, so a slot is cleared
                ' rather than kept.
                blnERG = Elo.ELO_SetObjAttrib(0, strPNr)
                Log.WriteInLogFile("setzten von strPNr=" & blnERG, Log.TypeFunction.Log)
                blnERG = Elo.ELO_SetObjAttrib(1, strKdNr)
                Log.WriteInLogFile("setzten von strKdNr=" & blnERG, Log.TypeFunction.Log)
                blnERG = Elo.ELO_SetObjAttrib(2, strKdRefNr)
                Log.WriteInLogFile("setzten von strKdRefNr=" & blnERG, Log.TypeFunction.Log)
                blnERG = Elo.ELO_SetObjAttrib(3, strBestNr)
                Log.WriteInLogFile("setzten von strBestNr=" & blnERG, Log.TypeFunction.Log)
                blnERG = Elo.ELO_SetObjAttrib(4, strRechNr)
                Log.WriteInLogFile("setzten von strRechNr=" & blnERG, Log.TypeFunction.Log)
                blnERG = Elo.ELO_SetObjAttrib(5, strBelNr)
                Log.WriteInLogFile("setzten von strBelNr=" & blnERG, Log.TypeFunction.Log)
                blnERG = Elo.ELO_SetObjAttrib(6, strLsNr)
                Log.WriteInLogFile("setzten von strLsNr=" & blnERG, Log.TypeFunction.Log)
                blnERG = Elo.ELO_SetObjAttrib(7, strGsNr)
                Log.WriteInLogFile("setzten von strGsNr=" & blnERG, Log.TypeFunction.Log)
                ' PDF archiving again skips ELO_AddPostboxFile.
                If PDFArchivierung = False Then
                    blnERG = Elo.ELO_AddPostboxFile("")
                    Log.WriteInLogFile("AddPostboxFile=" & blnERG, Log.TypeFunction.Log)
                End If
            Else
                ' Reached for any prepare result that is not positive, -5 or -7.
                Err.Raise(9999)
            End If
        End If

Exit_Function:
        Verschlagworten_Kreditor = True
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)
        Exit Function

Err_Routine:
        Verschlagworten_Kreditor = True
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Function
    End Function

    ''' <summary>
    ''' Fills the EvrovanWord fields of the postbox document: short name, date, memo, Art and KdNr.
    ''' There is no version check here, and Ablegen_EvrovanWord never reads
    ''' _ELOCurrentVersionDocObjectId, so these documents are always moved. Like the other
    ''' Verschlagworten methods it returns True on every path.
    ''' </summary>
    Public Function Verschlagworten_EvrovanWord( _
            Optional ByVal strKzBez As String = "", _
            Optional ByVal strBez As String = "", _
            Optional ByVal strArt As String = "", _
            Optional ByVal strKdNr As String = "", _
            Optional ByVal strDatum As String = "", _
            Optional ByVal PDFArchivierung As Boolean = False) As Boolean

        On Error GoTo Err_Routine

        Dim strProcName As String = "Verschlagworten_EvrovanWord"
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)

        Dim intMask As Integer
        intMask = Elo.ELO_LookupMaskName("EvrovanWord")
        ' A mask id of 0 counts as not found and leads to the error path, which still returns
        ' True.
        If intMask = 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.FunctionBegin)
            Err.Raise(9999)
        Else
            Dim intBuff As Integer
            ' The postbox is refreshed before the prepare call; its return value is not used.
            Elo.ELO_UpdatePostbox()

            If PDFArchivierung = True Then
                intBuff = Elo.ELO_PrepareObject(0, 4, intMask, False)
            Else
                intBuff = Elo.ELO_PrepareObjectEx(-1, 0, intMask, True)
            End If

            Log.WriteInLogFile("intBuff=" & intBuff, Log.TypeFunction.Log)
            'intBuff schliesst die Fälle -5;-7 (EnterAttribDialog) ein, da keine Werte in obj oder Attrib-Felder eingetragen werden
            If intBuff > 0 Or intBuff = -5 Or intBuff = -7 Then

                Elo.ELO_ObjShort = strKzBez
                Log.WriteInLogFile("setzten von strstrKzBez=" & strKzBez, Log.TypeFunction.Log)
                Elo.ELO_ObjXDate = strDatum
                Log.WriteInLogFile("setzten von strDatum=" & strDatum, Log.TypeFunction.Log)
                Elo.ELO_ObjMemo = strBez
                Log.WriteInLogFile("setzten von strBez=" & strBez, Log.TypeFunction.Log)
                Dim blnERG As Boolean
                ' EvrovanWord uses slot 0 for Art and slot 1 for KdNr. Suchen_EvrovanWord and
                ' Feldinhalt_Aendern rely on the same slots.
                blnERG = Elo.ELO_SetObjAttrib(0, strArt)
                Log.WriteInLogFile("setzten von strArt=" & blnERG, Log.TypeFunction.Log)
                blnERG = Elo.ELO_SetObjAttrib(1, strKdNr)
                Log.WriteInLogFile("setzten von strKdNr=" & blnERG, Log.TypeFunction.Log)
                If PDFArchivierung = False Then
                    blnERG = Elo.ELO_AddPostboxFile("")
                    Log.WriteInLogFile("AddPostboxFile=" & blnERG, Log.TypeFunction.Log)
                End If
            Else
                Err.Raise(9999)
            End If
        End If

Exit_Function:
        Verschlagworten_EvrovanWord = True
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)
        Exit Function

Err_Routine:
        Verschlagworten_EvrovanWord = True
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Function
    End Function
#End Region

#Region " Ablegen"
    ''' <summary>
    ''' Files the prepared postbox document for Debitor. With versioning on and a parent id stored,
    ''' the postbox file becomes a new version of that document and the local files are deleted.
    ''' Otherwise the document is moved to Jahr, Debitoren, area, register, with "sonstige" as the
    ''' fallback register. Unlike the Verschlagworten methods, it returns False after any error.
    ''' </summary>
    Public Function Ablegen_Debitor( _
            ByVal intType As AblageortDebitor, _
            ByVal strRegister As String, _
            Optional ByVal strJahr As String = "") As Boolean

        On Error GoTo Err_Routine

        Dim strProcName As String = "Ablegen_Debitor"
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)
        Dim strBereich As String = ""

        ' An empty year defaults to the current year as four digits. A Nothing argument throws on
        ' .Length; that goes to Err_Routine and returns False.
        If strJahr.Length <= 0 Then
            strJahr = Format(Now, "yyyy")
        End If

        Log.WriteInLogFile("Jahr=" & strJahr, Log.TypeFunction.Log)

        ' The area names here match the folder texts that CheckDebitorVersionExists requires in a
        ' hit's path. A document filed here is found again by that check only while both sides use
        ' the same name.
        Select Case intType
            'Angebot
            Case AblageortDebitor.ANGEBOT
                strBereich = "Angebote"
                'Gutschrift
            Case AblageortDebitor.GUTSCHRIFT
                strBereich = "Gutschriften"
                'Lieferschein
            Case AblageortDebitor.LIEFERSCHEIN
                strBereich = "Lieferscheine"
                'Rechnung
            Case AblageortDebitor.RECHNUNG
                strBereich = "Rechnungen"
                'Mahnung
            Case AblageortDebitor.MAHNUNG
                strBereich = "Mahnungen"
                'Auftragsbestätigung
            Case AblageortDebitor.AUFTRAGSBESTÄTIGUNG
                strBereich = "Auftragsbestätigungen"
                'Blankett
            Case AblageortDebitor.BLANKETT
                strBereich = "Blankett"
                'Materialbedarfsliste
            Case AblageortDebitor.MATERIALBEDARFSLISTE
                strBereich = "Materialbedarfslisten"
                'Kundendienstbericht
            Case AblageortDebitor.KUNDENDIENSTBERICHT
                strBereich = "Kundendienstberichte"
            Case AblageortDebitor.ARBEITSAUFTRÄGE
                strBereich = "Arbeitsaufträge"
        End Select

        ' Every segment, the first included, is preceded by Elo.strDel. RECHNUNG with register
        ' "4711" gives strDel, Jahr, strDel, "Debitoren", strDel, "Rechnungen", strDel, "4711".
        Dim strPath As String = Elo.strDel & strJahr _
        & Elo.strDel & "Debitoren" _
        & Elo.strDel & strBereich _
        & Elo.strDel & strRegister

        Log.WriteInLogFile("AblagePfad = " & strPath, Log.TypeFunction.Log)
        ' The stored id is only set by the version check while versioning is on, and 0 means the
        ' user picked nothing. Both conditions must hold before a version is added.
        If _ELOVersionierungAktiv = True AndAlso _ELOCurrentVersionDocObjectId > 0 Then
            ' The active postbox file path is read before ELO_UpdateDocument, which adds that file
            ' to the document _ELOCurrentVersionDocObjectId. The local copy is then deleted.
            Dim newPostFilePfad As String = Elo.ELO_ActivePostFile

            ' If ELO_UpdateDocument or a delete throws, the error path returns False before the
            ' reset below. The same parent id is then used again on the next call.
            Elo.ELO_UpdateDocument(_ELOCurrentVersionDocObjectId, 1, newPostFilePfad)

            If File.Exists(newPostFilePfad) Then

                Dim izipFileInfo As New System.IO.FileInfo(newPostFilePfad)

                ' The companion file name swaps the extension, for example Scan.TIF becomes
                ' Scan.ESW. The companion is deleted only if it exists.
                Dim TempPrintFileFormatPfad As String = izipFileInfo.FullName.Replace(izipFileInfo.Extension, ".ESW")
                System.IO.File.Delete(newPostFilePfad)

                If File.Exists(TempPrintFileFormatPfad) Then
                    System.IO.File.Delete(TempPrintFileFormatPfad)
                End If

            End If
            ' Reset after the version is added, even when no local file was found. The next filing
            ' then moves its document unless a new check stores another id.
            _ELOCurrentVersionDocObjectId = 0
        Else

            ' There are up to three move attempts. The first targets the register path. The second
            ' retries it after Struct.AktStrukturAnlegen has been called with the year. The third
            ' uses the register "sonstige". Only when all three fail is 9999 raised and False
            ' returned.
            If Not (Elo.ELO_MoveToArchive(strPath)) Then
                Struct.AktStrukturAnlegen(strJahr)
                If Not (Elo.ELO_MoveToArchive(strPath)) Then
                    strPath = Elo.strDel & strJahr _
                    & Elo.strDel & "Debitoren" _
                    & Elo.strDel & strBereich _
                    & Elo.strDel & "sonstige"
                    If Not (Elo.ELO_MoveToArchive(strPath)) Then
                        Err.Raise(9999)
                    End If
                End If
            End If

        End If
        ' The postbox is refreshed on both branches before success is reported.
        Elo.ELO_UpdatePostbox()
        Ablegen_Debitor = True

Exit_Function:
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)
        Exit Function

Err_Routine:
        Ablegen_Debitor = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Function
    End Function

    ''' <summary>
    ''' Same flow as Ablegen_Debitor, using the "Kreditoren" folder. Its area names match the folder
    ''' texts that CheckKreditorVersionExists looks for. An empty year becomes the current year, and
    ''' any error returns False.
    ''' </summary>
    Public Function Ablegen_Kreditor( _
            ByVal intType As AblageortKreditor, _
            ByVal strRegister As String, _
            Optional ByVal strJahr As String = "") As Boolean

        On Error GoTo Err_Routine

        Dim strProcName As String = "Ablegen_Kreditor"
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)
        Dim strBereich As String = ""

        If strJahr.Length <= 0 Then
            strJahr = Format(Now, "yyyy")
        End If
        Log.WriteInLogFile("Jahr=" & strJahr, Log.TypeFunction.Log)
        Select Case intType
            'Bestellung
            Case AblageortKreditor.BESTELLUNG
                strBereich = "Bestellungen"
                'Rechnung
            Case AblageortKreditor.RECHNUNG
                strBereich = "Rechnungen"
                'Lieferschein
            Case AblageortKreditor.LIEFERSCHEIN
                strBereich = "Lieferscheine"
                'Gutschrift
            Case AblageortKreditor.GUTSCHRIFTEN
                strBereich = "Gutschriften"
                'Mahnung
            Case AblageortKreditor.MAHNUNG
                strBereich = "Mahnungen"

        End Select

        Dim strPath As String = Elo.strDel & strJahr _
        & Elo.strDel & "Kreditoren" _
        & Elo.strDel & strBereich _
        & Elo.strDel & strRegister
        Log.WriteInLogFile("AblagePfad = " & strPath, Log.TypeFunction.Log)
        ' Versioning takes effect only when the flag is on and the user chose a document in
        ' CheckKreditorVersionExists.
        If _ELOVersionierungAktiv = True AndAlso _ELOCurrentVersionDocObjectId > 0 Then
            Dim newPostFilePfad As String = Elo.ELO_ActivePostFile

            ' An exception here or in the deletes skips the reset of the id, so the next call
            ' targets the same parent document again.
            Elo.ELO_UpdateDocument(_ELOCurrentVersionDocObjectId, 1, newPostFilePfad)

            If File.Exists(newPostFilePfad) Then

                Dim izipFileInfo As New System.IO.FileInfo(newPostFilePfad)

                Dim TempPrintFileFormatPfad As String = izipFileInfo.FullName.Replace(izipFileInfo.Extension, ".ESW")
                System.IO.File.Delete(newPostFilePfad)

                If File.Exists(TempPrintFileFormatPfad) Then
                    System.IO.File.Delete(TempPrintFileFormatPfad)
                End If

            End If
            ' Cleared so that later documents are moved unless a new check picks a parent.
            _ELOCurrentVersionDocObjectId = 0
        Else
            ' Same three-step fallback as for Debitor: the register, the register again after
            ' Struct.AktStrukturAnlegen, then "sonstige".
            If Not (Elo.ELO_MoveToArchive(strPath)) Then
                Struct.AktStrukturAnlegen(strJahr)

                If Not (Elo.ELO_MoveToArchive(strPath)) Then
                    strPath = Elo.strDel & strJahr _
                    & Elo.strDel & "Kreditoren" _
                    & Elo.strDel & strBereich _
                    & Elo.strDel & "sonstige"
                    If Not (Elo.ELO_MoveToArchive(strPath)) Then
                        Err.Raise(9999)
                    End If
                End If
            End If
        End If
        Elo.ELO_UpdatePostbox()
        Ablegen_Kreditor = True

Exit_Function:
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)
        Exit Function

Err_Routine:
        Ablegen_Kreditor = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Function
    End Function

    ''' <summary>
    ''' Moves the postbox document to Jahr, Schriftverkehr, EvrovanWord, register, with the same
    ''' three-step fallback to "sonstige". There is no versioning branch. An empty year becomes the
    ''' current year, and an error returns False.
    ''' </summary>
    Public Function Ablegen_EvrovanWord( _
            ByVal strRegister As String, _
            Optional ByVal strJahr As String = "") As Boolean

        On Error GoTo Err_Routine

        Dim strProcName As String = "Ablegen_EvrovanWord"
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)

        If strJahr.Length <= 0 Then
            strJahr = Format(Now, "yyyy")
        End If
        Log.WriteInLogFile("Jahr=" & strJahr, Log.TypeFunction.Log)
        Dim strBereich As String = "EvrovanWord"
        Dim strPath As String = Elo.strDel & strJahr _
        & Elo.strDel & "Schriftverkehr" _
        & Elo.strDel & strBereich _
        & Elo.strDel & strRegister
        Log.WriteInLogFile("AblagePfad = " & strPath, Log.TypeFunction.Log)
        If Not (Elo.ELO_MoveToArchive(strPath)) Then
            Struct.AktStrukturAnlegen(strJahr)
            If Not (Elo.ELO_MoveToArchive(strPath)) Then
                strPath = Elo.strDel & strJahr _
                & Elo.strDel & "Schriftverkehr" _
                & Elo.strDel & strBereich _
                & Elo.strDel & "sonstige"
                If Not (Elo.ELO_MoveToArchive(strPath)) Then
                    Err.Raise(9999)
                End If

            End If
        End If
        Elo.ELO_UpdatePostbox()
        Ablegen_EvrovanWord = True

Exit_Function:
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)
        Exit Function

Err_Routine:
        Ablegen_EvrovanWord = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Function
    End Function

#End Region

#Region " Suchen"

    ''' <summary>
    ''' Opens the combined search form without waiting for it. It presets the option buttons and the
    ''' selection text from Elo.intType and Elo.strAuswahl, which callers set through bytType and
    ''' txtAuswahl. No value is assigned, so the result is Nothing. On Error Resume Next lets any
    ''' failing step pass without a log entry.
    ''' </summary>
    Public Function Suchen_Form() As Object

        On Error Resume Next

        Dim strProcName As String = "Suchen_Form"
        Dim objForm As New frmBelegSuchen
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)
        ' Show is not modal, so the presets are written into the form while it is already open,
        ' and the call returns with the form still on screen.
        objForm.Show()


        ' Elo.intType selects the preset option: 0 all documents, 1 Debitoren, 2 Kreditoren,
        ' anything else EvrovanWord.
        If Elo.intType = 0 Then
            objForm.optAlleBelege.Checked = True
        ElseIf Elo.intType = 1 Then
            objForm.optDebitoren.Checked = True
        ElseIf Elo.intType = 2 Then
            objForm.optKreditoren.Checked = True
        Else
            objForm.optEvrovanWord.Checked = True
        End If
        objForm.cboAuswahl.Text = Elo.strAuswahl

        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)

    End Function

    ''' <summary>
    ''' Shows the Debitor search form non-modally and returns Nothing. Errors are ignored.
    ''' </summary>
    Public Function Suchen_Debitor_Form() As Object

        On Error Resume Next

        Dim strProcName As String = "Suchen_Debitor_Form"
        Dim objForm As New frmDebitorSuchen
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)
        objForm.Show()

        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)

    End Function
    ''' <summary>
    ''' Shows the Kreditor search form non-modally and returns Nothing. Errors are ignored.
    ''' </summary>
    Public Function Suchen_Kreditor_Form() As Object

        On Error Resume Next

        Dim strProcName As String = "Suchen_Kreditor_Form"
        Dim objForm As New frmKreditorSuchen
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)
        objForm.Show()

        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)

    End Function
    ''' <summary>
    ''' Shows the search form for all documents non-modally and returns Nothing. Errors are ignored.
    ''' </summary>
    Public Function Suchen_AlleBelege_Form() As Object

        On Error Resume Next

        Dim strProcName As String = "Suchen_AlleBelege_Form"
        Dim objForm As New frmAlleBelegeSuchen
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)
        objForm.Show()

        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)

    End Function
    ''' <summary>
    ''' Runs a visible Debitor search from the given values. On hits it switches Elo to its search
    ''' view and brings the window forward. Returns True for at least one hit, and False after a
    ''' "nothing found" message box or an error.
    ''' </summary>
    Public Function Suchen_Debitor( _
            Optional ByVal strPNr As String = "", _
            Optional ByVal strKzBez As String = "", _
            Optional ByVal strBez As String = "", _
            Optional ByVal strKdNr As String = "", _
            Optional ByVal strKdRefNr As String = "", _
            Optional ByVal strAngNr As String = "", _
            Optional ByVal strABNr As String = "", _
            Optional ByVal strBlNr As String = "", _
            Optional ByVal strGsNr As String = "", _
            Optional ByVal strLsNr As String = "", _
            Optional ByVal strMahnNr As String = "", _
            Optional ByVal strMBLNr As String = "", _
            Optional ByVal strRechNr As String = "") As Boolean


        On Error GoTo Err_Routine

        Dim strProcName As String = "Suchen_Debitor"
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)
        Dim intMask As Integer
        intMask = Elo.ELO_LookupMaskName("Debitor")
        If intMask = 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.Log)
            Err.Raise(9999)
        Else
            Dim intBuff As Integer
            ' Mode 0 prepares a search template. The short name, memo and all eleven slots are
            ' then written, so empty arguments go in as empty criteria.
            intBuff = Elo.ELO_PrepareObjectEx(0, 0, intMask, False)

            Elo.ELO_ObjShort = strKzBez
            Elo.ELO_ObjMemo = strBez
            Elo.ELO_SetObjAttrib(0, strPNr)
            Elo.ELO_SetObjAttrib(1, strKdNr)
            Elo.ELO_SetObjAttrib(2, strKdRefNr)
            Elo.ELO_SetObjAttrib(3, strAngNr)
            Elo.ELO_SetObjAttrib(4, strABNr)
            Elo.ELO_SetObjAttrib(5, strBlNr)
            Elo.ELO_SetObjAttrib(6, strGsNr)
            Elo.ELO_SetObjAttrib(7, strLsNr)
            Elo.ELO_SetObjAttrib(8, strMahnNr)
            Elo.ELO_SetObjAttrib(9, strMBLNr)
            Elo.ELO_SetObjAttrib(10, strRechNr)

            Log.WriteInLogFile("strKzBez:" & strKzBez, Log.TypeFunction.Log)
            Log.WriteInLogFile("strBez:" & strBez, Log.TypeFunction.Log)
            Log.WriteInLogFile("strPNr:" & strPNr, Log.TypeFunction.Log)
            Log.WriteInLogFile("strKdNr:" & strKdNr, Log.TypeFunction.Log)
            Log.WriteInLogFile("strKdRefNr:" & strKdRefNr, Log.TypeFunction.Log)
            Log.WriteInLogFile("strAngNr:" & strAngNr, Log.TypeFunction.Log)
            Log.WriteInLogFile("strABNr:" & strABNr, Log.TypeFunction.Log)
            Log.WriteInLogFile("strBlNr:" & strBlNr, Log.TypeFunction.Log)
            Log.WriteInLogFile("strGsNr:" & strGsNr, Log.TypeFunction.Log)
            Log.WriteInLogFile("strLsNr:" & strLsNr, Log.TypeFunction.Log)
            Log.WriteInLogFile("strMahnNr:" & strMahnNr, Log.TypeFunction.Log)
            Log.WriteInLogFile("strMBLNr:" & strMBLNr, Log.TypeFunction.Log)
            Log.WriteInLogFile("strRechNr:" & strRechNr, Log.TypeFunction.Log)

            ' strKzBez is passed to ELO_DoSearchSel in addition to being set as the short name.
            ' The result is taken as the hit count.
            intBuff = Elo.ELO_DoSearchSel(strKzBez)
            If intBuff > 0 Then

                ' Switches to the search view, then minimizes, brings to front and restores the
                ' window. The window ends in normal state on top.
                Elo.ELO_SelectView(Elo.TypeElo_SelectView.Recherche)
                Elo.ELO_EloWindow(Elo.TypeELO_EloWindow.MINIMIZE)
                Elo.ELO_BringToFront()
                Elo.ELO_EloWindow(Elo.TypeELO_EloWindow.NORMAL)
                Suchen_Debitor = True
            Else
                MsgBox("Es wurden keine Dokumente gefunden die Ihren Suchkriterien entsprechen.", MsgBoxStyle.Information, "!!! INFO !!!")
                Suchen_Debitor = False
            End If

        End If

Exit_Function:

        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)
        Exit Function

Err_Routine:
        Suchen_Debitor = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Function
    End Function


    ''' <summary>
    ''' Kreditor counterpart of Suchen_Debitor, using slots 0 to 7 in Kreditor order. It returns
    ''' True for at least one hit, and False after a message box or an error.
    ''' </summary>
    Public Function Suchen_Kreditor( _
            Optional ByVal strPNr As String = "", _
            Optional ByVal strKzBez As String = "", _
            Optional ByVal strBez As String = "", _
            Optional ByVal strKdNr As String = "", _
            Optional ByVal strKdRefNr As String = "", _
            Optional ByVal strBestNr As String = "", _
            Optional ByVal strRechNr As String = "", _
            Optional ByVal strBelNr As String = "", _
            Optional ByVal strLsNr As String = "", _
            Optional ByVal strGsNr As String = "") As Boolean

        On Error GoTo Err_Routine

        Dim strProcName As String = "Suchen_Kreditor"
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)
        Dim intMask As Integer
        intMask = Elo.ELO_LookupMaskName("Kreditor")
        If intMask = 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.Log)
            Err.Raise(9999)
        Else
            Dim intBuff As Integer
            ' The search template is prepared with mode 0. All slots are then written, empty ones
            ' included.
            intBuff = Elo.ELO_PrepareObjectEx(0, 0, intMask, False)

            Elo.ELO_ObjShort = strKzBez
            Elo.ELO_ObjMemo = strBez
            Elo.ELO_SetObjAttrib(0, strPNr)
            Elo.ELO_SetObjAttrib(1, strKdNr)
            Elo.ELO_SetObjAttrib(2, strKdRefNr)
            Elo.ELO_SetObjAttrib(3, strBestNr)
            Elo.ELO_SetObjAttrib(4, strRechNr)
            Elo.ELO_SetObjAttrib(5, strBelNr)
            Elo.ELO_SetObjAttrib(6, strLsNr)
            Elo.ELO_SetObjAttrib(7, strGsNr)

            Log.WriteInLogFile("strKzBez:" & strKzBez, Log.TypeFunction.Log)
            Log.WriteInLogFile("strBez:" & strBez, Log.TypeFunction.Log)
            Log.WriteInLogFile("strPNr:" & strPNr, Log.TypeFunction.Log)
            Log.WriteInLogFile("strKdNr:" & strKdNr, Log.TypeFunction.Log)
            Log.WriteInLogFile("strKdRefNr:" & strKdRefNr, Log.TypeFunction.Log)
            Log.WriteInLogFile("strBestNr:" & strBestNr, Log.TypeFunction.Log)
            Log.WriteInLogFile("strRechNr:" & strRechNr, Log.TypeFunction.Log)
            Log.WriteInLogFile("strBelNr:" & strBelNr, Log.TypeFunction.Log)
            Log.WriteInLogFile("strLsNr:" & strLsNr, Log.TypeFunction.Log)
            Log.WriteInLogFile("strGsNr:" & strGsNr, Log.TypeFunction.Log)

            ' Search and window handling follow the same order as in Suchen_Debitor.
            intBuff = Elo.ELO_DoSearchSel(strKzBez)
            If intBuff > 0 Then
                Elo.ELO_SelectView(Elo.TypeElo_SelectView.Recherche)
                Elo.ELO_EloWindow(Elo.TypeELO_EloWindow.MINIMIZE)
                Elo.ELO_BringToFront()
                Elo.ELO_EloWindow(Elo.TypeELO_EloWindow.NORMAL)
                Suchen_Kreditor = True
            Else
                MsgBox("Es wurden keine Dokumente gefunden die Ihren Suchkriterien entsprechen.", MsgBoxStyle.Information, "!!! INFO !!!")
                Suchen_Kreditor = False
            End If

        End If

Exit_Function:

        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)
        Exit Function

Err_Routine:
        Suchen_Kreditor = False

        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Function
    End Function

    ''' <summary>
    ''' Searches the "Freie Eingabe" mask by short name only, using ELO_DoSearch instead of
    ''' ELO_DoSearchSel. Here only a negative mask id counts as not found, so a result of 0 is used
    ''' as a mask.
    ''' </summary>
    Public Function Suchen_AlleBelege( _
            Optional ByVal strNr As String = "") As Boolean

        On Error GoTo Err_Routine

        Dim strProcName As String = "Suchen_AlleBelege"
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)
        Dim intMask As Integer
        intMask = Elo.ELO_LookupMaskName("Freie Eingabe")
        If intMask < 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.Log)
            Err.Raise(9999)
        Else
            Dim intBuff As Integer
            intBuff = Elo.ELO_PrepareObjectEx(0, 0, intMask, False)

            Elo.ELO_ObjShort = strNr

            Log.WriteInLogFile("strNr:" & strNr, Log.TypeFunction.Log)
            intBuff = Elo.ELO_DoSearch()

            If intBuff > 0 Then
                Elo.ELO_SelectView(Elo.TypeElo_SelectView.Recherche)
                Elo.ELO_EloWindow(Elo.TypeELO_EloWindow.MINIMIZE)
                Elo.ELO_BringToFront()
                Elo.ELO_EloWindow(Elo.TypeELO_EloWindow.NORMAL)
                Suchen_AlleBelege = True
            Else
                MsgBox("Es wurden keine Dokumente gefunden die Ihren Suchkriterien entsprechen.", MsgBoxStyle.Information, "!!! INFO !!!")
                Suchen_AlleBelege = False
            End If

        End If

Exit_Function:
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)
        Exit Function

Err_Routine:
        Suchen_AlleBelege = False

        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Function
    End Function


    ''' <summary>
    ''' Searches the EvrovanWord mask by Art in slot 0 and KdNr in slot 1, the same slots
    ''' Verschlagworten_EvrovanWord writes. Short name and memo stay as prepared, and
    ''' ELO_DoSearchSel receives an empty string.
    ''' </summary>
    Public Function Suchen_EvrovanWord( _
            Optional ByVal strArt As String = "", _
            Optional ByVal strKdNr As String = "") As Boolean


        On Error GoTo Err_Routine

        Dim strProcName As String = "Suchen_EvrovanWord"
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)
        Dim intMask As Integer
        intMask = Elo.ELO_LookupMaskName("EvrovanWord")
        If intMask = 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.Log)
            Err.Raise(9999)
        Else
            Dim intBuff As Integer
            intBuff = Elo.ELO_PrepareObjectEx(0, 0, intMask, False)

            Elo.ELO_SetObjAttrib(0, strArt)
            Elo.ELO_SetObjAttrib(1, strKdNr)

            Log.WriteInLogFile("strArt:" & strArt, Log.TypeFunction.Log)
            Log.WriteInLogFile("strKdNr:" & strKdNr, Log.TypeFunction.Log)

            intBuff = Elo.ELO_DoSearchSel("")
            If intBuff > 0 Then
                Elo.ELO_SelectView(Elo.TypeElo_SelectView.Recherche)
                Elo.ELO_EloWindow(Elo.TypeELO_EloWindow.MINIMIZE)
                Elo.ELO_BringToFront()
                Elo.ELO_EloWindow(Elo.TypeELO_EloWindow.NORMAL)
                Suchen_EvrovanWord = True
            Else
                MsgBox("Es wurden keine Dokumente gefunden die Ihren Suchkriterien entsprechen.", MsgBoxStyle.Information, "!!! INFO !!!")
                Suchen_EvrovanWord = False
            End If
        End If

Exit_Function:
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)
        Exit Function

Err_Routine:
        Suchen_EvrovanWord = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Function
    End Function
#End Region

#Region " Fensterdarstellung"

    ''' <summary>
    ''' Maps 0, 1 and 2 to maximize, minimize and normal, following the WindowState enum; any other
    ''' number does nothing. The result is never set to True, so callers get False on every path.
    ''' </summary>
    Public Function Fensterdarstellung(ByVal intTypeWindow As Integer) As Boolean

        On Error GoTo Err_Routine

        Dim strProcName As String = "Fensterdarstellung"
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)

        Select Case intTypeWindow
            Case 0
                Elo.ELO_EloWindow(Elo.TypeELO_EloWindow.MAXIMIZE)
            Case 1
                Elo.ELO_EloWindow(Elo.TypeELO_EloWindow.MINIMIZE)
            Case 2
                Elo.ELO_EloWindow(Elo.TypeELO_EloWindow.NORMAL)
        End Select

Exit_Function:
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)
        Exit Function

Err_Routine:
        Fensterdarstellung = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Function
    End Function

#End Region

#Region " PostBox"

    ''' <summary>
    ''' Passes the path straight to Elo.ELO_AddPostboxFile and returns its result. There is no
    ''' logging or error handling, so an exception reaches the caller.
    ''' </summary>
    Public Function AddPostboxFile(ByVal strDateiPfad As String) As Boolean
        AddPostboxFile = Elo.ELO_AddPostboxFile(strDateiPfad)
    End Function
    ''' <summary>
    ''' Pass-through to Elo.ELO_UnselectAllPostBoxLines, again without logging or error handling.
    ''' </summary>
    Public Function UnselectAllPostBoxLines() As Boolean
        UnselectAllPostBoxLines = Elo.ELO_UnselectAllPostBoxLines()
    End Function

#End Region
   
#Region " Start/Stop"

    ''' <summary>
    ''' Starts a session. It resets the log and stores the versioning flag, then initialises Elo for
    ''' the chosen edition. It can log out an older session, logs in and sets the window state. When
    ''' the assembly version differs from strLetzteVersion, it runs Struct.NeueDLLVersion.
    ''' strLetzteVersion is ByRef and is set to the current version on success, so a caller that
    ''' keeps it skips NeueDLLVersion on the next start.
    ''' </summary>
    Public Function Archivierung_Starten( _
            ByVal intTypeVersion As Version, _
            ByVal intTypeWindow As WindowState, _
            ByRef strLetzteVersion As String, _
            ByVal strUser As String, _
            ByVal strPW As String, _
            ByVal strArc As String, _
            Optional ByVal blnNewLogin As Boolean = False, Optional ByVal blnELOVersionierungAktiv As Boolean = False) As Boolean

        On Error GoTo Err_Routine

        Dim strProcName As String = "Archivierung_Starten"
        ' Version of this assembly as a four-part string. It is compared as text with
        ' strLetzteVersion.
        Dim strVersion As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        ' The log file is deleted before the first entry, so each session's log starts empty.
        Log.DeleteLogFile()
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)
        Log.WriteInLogFile("Version=" & intTypeVersion & "(0=Office/1=Professional)", Log.TypeFunction.Log)
        Log.WriteInLogFile("WindowState=" & intTypeWindow & "(0=Max/1=Min/2=Normal)", Log.TypeFunction.Log)
        Log.WriteInLogFile("LetzteVersion=" & strLetzteVersion, Log.TypeFunction.Log)
        Log.WriteInLogFile("User=" & strUser, Log.TypeFunction.Log)
        ' Only a fixed mask is logged, never the password.
        Log.WriteInLogFile("PW=********", Log.TypeFunction.Log)
        Log.WriteInLogFile("Archiv=" & strArc, Log.TypeFunction.Log)
        Log.WriteInLogFile("NewLogin=" & blnNewLogin, Log.TypeFunction.Log)
        Log.WriteInLogFile("ELOVersionierungAktiv=" & blnELOVersionierungAktiv, Log.TypeFunction.Log)
        ' Stored before ELO_Init, so the flag is kept even if initialisation or login fails and
        ' the method returns False.
        _ELOVersionierungAktiv = blnELOVersionierungAktiv

        Select Case intTypeVersion
            Case Version.OFFICE
                Elo.ELO_Init(Elo.TypeELO_Init.OFFICE)
            Case Version.PROFESSIONAL
                Elo.ELO_Init(Elo.TypeELO_Init.PROFESSIONAL)
        End Select
        'DLL neu gestartet, alten Login abmelden
        If blnNewLogin = True Then
            ' DoEvents lets pending window messages run before the older session is logged out
            ' without quitting.
            System.Windows.Forms.Application.DoEvents()
            Elo.ELO_Logout(Elo.TypeELO_Logout.LOGOUTNOQUIT)
        End If
        ' Pending messages are processed once more right before the login.
        System.Windows.Forms.Application.DoEvents()
        Elo.ELO_Login(strUser, strPW, strArc)

        Select Case intTypeWindow
            Case WindowState.MAXIMIZE
                Elo.ELO_EloWindow(Elo.TypeELO_EloWindow.MAXIMIZE)
            Case WindowState.MINIMIZE
                Elo.ELO_EloWindow(Elo.TypeELO_EloWindow.MINIMIZE)
            Case WindowState.NORMAL
                Elo.ELO_EloWindow(Elo.TypeELO_EloWindow.NORMAL)
        End Select
        ' With strLetzteVersion "A" and a current version "B", NeueDLLVersion("B", "A") runs, and
        ' the caller then holds "B". An error before the final assignment leaves strLetzteVersion
        ' unchanged, so the step runs again on the next start.
        If strVersion <> strLetzteVersion Then
            Log.WriteInLogFile("NeueVersion=" & strVersion, Log.TypeFunction.Log)
            Struct.NeueDLLVersion(strVersion, strLetzteVersion)
        End If
        Archivierung_Starten = True
        strLetzteVersion = strVersion

Exit_Function:
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)
        Exit Function

Err_Routine:
        Archivierung_Starten = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Function
    End Function

    ''' <summary>
    ''' Logs out with or without quitting, depending on intType. Any other value does nothing but
    ''' still returns True; only an exception gives False.
    ''' </summary>
    Public Function Archivierung_Stoppen(ByVal intType As Typ) As Boolean

        On Error GoTo Err_Routine

        Dim strProcName As String = "Archivierung_Stoppen"

        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)


        Select Case intType
            Case Typ.LOGOUT
                Elo.ELO_Logout(Elo.TypeELO_Logout.LOGOUT)
            Case Typ.LOGOUTNOQUIT
                Elo.ELO_Logout(Elo.TypeELO_Logout.LOGOUTNOQUIT)
        End Select

        Archivierung_Stoppen = True

Exit_Function:
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)

        Exit Function

Err_Routine:
        Archivierung_Stoppen = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Function
    End Function
#End Region

    ''' <summary>
    ''' Replaces one field value in every matching document of the Kreditor, Debitor and EvrovanWord
    ''' masks, in that order. For each mask the old value is the only search criterion; every hit is
    ''' loaded, gets the new value and is saved with ELO_UpdateObject. A field with no slot in a
    ''' mask leaves blnDo False and that mask is skipped, e.g. AngNr only touches Debitor documents
    ''' and BestNr only Kreditor ones. On Error Resume Next lets a failing call pass and the loop
    ''' carries on.
    ''' </summary>
    Public Function Feldinhalt_Aendern(ByVal intFeldName As FeldName, ByVal strWertAlt As String, ByVal strWertNeu As String) As Boolean

        ' Besides letting failing Elo calls pass, Resume Next makes each Err.Raise(9999) below
        ' continue with the next statement. A missing mask is only logged, and the search then
        ' runs with mask id 0. The method reaches the final assignment and returns True in every
        ' case.
        On Error Resume Next

        Dim strProcName As String = "Feldinhalt_Aendern"
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)
        Log.WriteInLogFile("FeldName=" & intFeldName, Log.TypeFunction.Log)
        Log.WriteInLogFile("WertAlt=" & strWertAlt, Log.TypeFunction.Log)
        Log.WriteInLogFile("WertNeu=" & strWertNeu, Log.TypeFunction.Log)

        Dim intMask As Integer
        Dim intBuff As Integer
        Dim intzz_z As Integer
        Dim intELOIDNeueValue As Integer
        Dim blnDo As Boolean

        Log.WriteInLogFile("alle Kreditorenbelege durchsuchen", Log.TypeFunction.Log)
        intMask = Elo.ELO_LookupMaskName("Kreditor")
        blnDo = False
        If intMask = 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.Log)
            Err.Raise(9999)
        End If
        Elo.ELO_PrepareObjectEx(0, 0, intMask, False)
        ' Search setup on a fresh template: only the field named by intFeldName gets the old
        ' value. AngNr, ABNr, BlNr, MahnNr and MBLNr have no Kreditor slot and leave blnDo False.
        If intFeldName = FeldName.KzBez Then Elo.ELO_ObjShort = strWertAlt : blnDo = True
        If intFeldName = FeldName.Bez Then Elo.ELO_ObjMemo = strWertAlt : blnDo = True
        If intFeldName = FeldName.PNr Then Elo.ELO_SetObjAttrib(0, strWertAlt) : blnDo = True
        If intFeldName = FeldName.KdNr Then Elo.ELO_SetObjAttrib(1, strWertAlt) : blnDo = True
        If intFeldName = FeldName.KdRefNr Then Elo.ELO_SetObjAttrib(2, strWertAlt) : blnDo = True
        If intFeldName = FeldName.BestNr Then Elo.ELO_SetObjAttrib(3, strWertAlt) : blnDo = True
        If intFeldName = FeldName.RechNr Then Elo.ELO_SetObjAttrib(4, strWertAlt) : blnDo = True
        If intFeldName = FeldName.BelNr Then Elo.ELO_SetObjAttrib(5, strWertAlt) : blnDo = True
        If intFeldName = FeldName.LsNr Then Elo.ELO_SetObjAttrib(6, strWertAlt) : blnDo = True
        If intFeldName = FeldName.GsNr Then Elo.ELO_SetObjAttrib(7, strWertAlt) : blnDo = True
        If blnDo = True Then
            ' ELO_DoSearchEx returns the hit count, and the loop reads the hits with
            ' ELO_GetEntryId at the plain index 0 to count minus 1.
            intBuff = Elo.ELO_DoSearchEx("", True)
            'Matches auswerten
            If intBuff > 0 Then
                Elo.ELO_SelectView(Elo.TypeElo_SelectView.Recherche)
                For intzz_z = 0 To intBuff - 1 Step 1
                    Log.WriteInLogFile("----neue ObjektID----", Log.TypeFunction.Log)
                    intELOIDNeueValue = Elo.ELO_GetEntryId(intzz_z)
                    ' Mode 254 loads hit intELOIDNeueValue into the mask so its field can be
                    ' overwritten. ELO_UpdateObject then saves the change.
                    Elo.ELO_PrepareObjectEx(intELOIDNeueValue, 254, intMask, False)
                    If intFeldName = FeldName.KzBez Then Elo.ELO_ObjShort = strWertNeu
                    If intFeldName = FeldName.Bez Then Elo.ELO_ObjMemo = strWertNeu
                    If intFeldName = FeldName.PNr Then Elo.ELO_SetObjAttrib(0, strWertNeu)
                    ' Besides slot 1, the short name also changes for KdNr: every ".old" part
                    ' becomes ".new". A short name without such a part stays as it is.
                    If intFeldName = FeldName.KdNr Then Elo.ELO_ObjShort = Replace(Elo.ELO_ObjShort, "." & strWertAlt, "." & strWertNeu) : Elo.ELO_SetObjAttrib(1, strWertNeu)
                    If intFeldName = FeldName.KdRefNr Then Elo.ELO_SetObjAttrib(2, strWertNeu)
                    If intFeldName = FeldName.BestNr Then Elo.ELO_SetObjAttrib(3, strWertNeu)
                    If intFeldName = FeldName.RechNr Then Elo.ELO_SetObjAttrib(4, strWertNeu)
                    If intFeldName = FeldName.BelNr Then Elo.ELO_SetObjAttrib(5, strWertNeu)
                    If intFeldName = FeldName.LsNr Then Elo.ELO_SetObjAttrib(6, strWertNeu)
                    If intFeldName = FeldName.GsNr Then Elo.ELO_SetObjAttrib(7, strWertNeu)
                    Elo.ELO_UpdateObject()
                Next  'Next übergeordnetes For
            End If
        End If

        Log.WriteInLogFile("alle Debitorenbelege durchsuchen", Log.TypeFunction.Log)
        intMask = Elo.ELO_LookupMaskName("Debitor")
        blnDo = False
        If intMask = 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.Log)
            Err.Raise(9999)
        End If
        Elo.ELO_PrepareObjectEx(0, 0, intMask, False)
        ' The Debitor search has no slot for BestNr or BelNr. GsNr and LsNr sit in slots 6 and 7
        ' here, but LsNr is 6 and GsNr is 7 in Kreditor.
        If intFeldName = FeldName.KzBez Then Elo.ELO_ObjShort = strWertAlt : blnDo = True
        If intFeldName = FeldName.Bez Then Elo.ELO_ObjMemo = strWertAlt : blnDo = True
        If intFeldName = FeldName.PNr Then Elo.ELO_SetObjAttrib(0, strWertAlt) : blnDo = True
        If intFeldName = FeldName.KdNr Then Elo.ELO_SetObjAttrib(1, strWertAlt) : blnDo = True
        If intFeldName = FeldName.KdRefNr Then Elo.ELO_SetObjAttrib(2, strWertAlt) : blnDo = True
        If intFeldName = FeldName.AngNr Then Elo.ELO_SetObjAttrib(3, strWertAlt) : blnDo = True
        If intFeldName = FeldName.ABNr Then Elo.ELO_SetObjAttrib(4, strWertAlt) : blnDo = True
        If intFeldName = FeldName.BlNr Then Elo.ELO_SetObjAttrib(5, strWertAlt) : blnDo = True
        If intFeldName = FeldName.GsNr Then Elo.ELO_SetObjAttrib(6, strWertAlt) : blnDo = True
        If intFeldName = FeldName.LsNr Then Elo.ELO_SetObjAttrib(7, strWertAlt) : blnDo = True
        If intFeldName = FeldName.MahnNr Then Elo.ELO_SetObjAttrib(8, strWertAlt) : blnDo = True
        If intFeldName = FeldName.MBLNr Then Elo.ELO_SetObjAttrib(9, strWertAlt) : blnDo = True
        If intFeldName = FeldName.RechNr Then Elo.ELO_SetObjAttrib(10, strWertAlt) : blnDo = True
        If blnDo = True Then
            ' Hits are read by plain index, as in the Kreditor pass.
            intBuff = Elo.ELO_DoSearchEx("", True)
            'Matches auswerten
            If intBuff > 0 Then
                Elo.ELO_SelectView(Elo.TypeElo_SelectView.Recherche)
                For intzz_z = 0 To intBuff - 1 Step 1
                    Log.WriteInLogFile("----neue ObjektID----", Log.TypeFunction.Log)
                    intELOIDNeueValue = Elo.ELO_GetEntryId(intzz_z)
                    ' Each hit is loaded with mode 254, its field is rewritten, and it is saved
                    ' before the next hit is read.
                    Elo.ELO_PrepareObjectEx(intELOIDNeueValue, 254, intMask, False)
                    If intFeldName = FeldName.KzBez Then Elo.ELO_ObjShort = strWertNeu
                    If intFeldName = FeldName.Bez Then Elo.ELO_ObjMemo = strWertNeu
                    If intFeldName = FeldName.PNr Then Elo.ELO_SetObjAttrib(0, strWertNeu)
                    If intFeldName = FeldName.KdNr Then Elo.ELO_ObjShort = Replace(Elo.ELO_ObjShort, "." & strWertAlt, "." & strWertNeu) : Elo.ELO_SetObjAttrib(1, strWertNeu)
                    If intFeldName = FeldName.KdRefNr Then Elo.ELO_SetObjAttrib(2, strWertNeu)
                    If intFeldName = FeldName.AngNr Then Elo.ELO_SetObjAttrib(3, strWertNeu)
                    If intFeldName = FeldName.ABNr Then Elo.ELO_SetObjAttrib(4, strWertNeu)
                    If intFeldName = FeldName.BlNr Then Elo.ELO_SetObjAttrib(5, strWertNeu)
                    If intFeldName = FeldName.GsNr Then Elo.ELO_SetObjAttrib(6, strWertNeu)
                    If intFeldName = FeldName.LsNr Then Elo.ELO_SetObjAttrib(7, strWertNeu)
                    If intFeldName = FeldName.MahnNr Then Elo.ELO_SetObjAttrib(8, strWertNeu)
                    If intFeldName = FeldName.MBLNr Then Elo.ELO_SetObjAttrib(9, strWertNeu)
                    If intFeldName = FeldName.RechNr Then Elo.ELO_SetObjAttrib(10, strWertNeu)
                    Elo.ELO_UpdateObject()
                Next  'Next übergeordnetes For
            End If
        End If

        Log.WriteInLogFile("alle EvrovanWordBelege durchsuchen", Log.TypeFunction.Log)
        intMask = Elo.ELO_LookupMaskName("EvrovanWord")
        blnDo = False
        If intMask = 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.Log)
            Err.Raise(9999)
        End If
        Elo.ELO_PrepareObjectEx(0, 0, intMask, False)
        ' EvrovanWord handles only KzBez, Bez, KdNr and PNr. Art is not a FeldName value and
        ' cannot be changed through this method.
        If intFeldName = FeldName.KzBez Then Elo.ELO_ObjShort = strWertAlt : blnDo = True
        If intFeldName = FeldName.Bez Then Elo.ELO_ObjMemo = strWertAlt : blnDo = True
        ' In the EvrovanWord mask slot 0 holds Art and slot 1 KdNr. PNr is searched and written in
        ' slot 2, which Verschlagworten_EvrovanWord never sets.
        If intFeldName = FeldName.KdNr Then Elo.ELO_SetObjAttrib(1, strWertAlt) : blnDo = True
        If intFeldName = FeldName.PNr Then Elo.ELO_SetObjAttrib(2, strWertAlt) : blnDo = True
        If blnDo = True Then
            intBuff = Elo.ELO_DoSearchEx("", True)
            'Matches auswerten
            If intBuff > 0 Then
                Elo.ELO_SelectView(Elo.TypeElo_SelectView.Recherche)
                For intzz_z = 0 To intBuff - 1 Step 1
                    Log.WriteInLogFile("----neue ObjektID----", Log.TypeFunction.Log)
                    intELOIDNeueValue = Elo.ELO_GetEntryId(intzz_z)
                    Elo.ELO_PrepareObjectEx(intELOIDNeueValue, 254, intMask, False)
                    If intFeldName = FeldName.KzBez Then Elo.ELO_ObjShort = strWertNeu
                    If intFeldName = FeldName.Bez Then Elo.ELO_ObjMemo = strWertNeu
                    If intFeldName = FeldName.PNr Then Elo.ELO_SetObjAttrib(2, strWertNeu)
                    ' For EvrovanWord a new KdNr is rewritten the same way in the short name and in
                    ' the Art attribute (slot 0), e.g. "Brief.100" becomes "Brief.200", before
                    ' slot 1 gets the new number.
                    If intFeldName = FeldName.KdNr Then Elo.ELO_ObjShort = Replace(Elo.ELO_ObjShort, "." & strWertAlt, "." & strWertNeu) : Elo.ELO_SetObjAttrib(0, Replace(Elo.objELO.GetObjAttrib(0), "." & strWertAlt, "." & strWertNeu)) : Elo.ELO_SetObjAttrib(1, strWertNeu)
                    Elo.ELO_UpdateObject()
                Next  'Next übergeordnetes For
            End If
        End If
        ' Reached after all three masks have been processed, whatever happened before.
        Feldinhalt_Aendern = True

Exit_Function:

        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)
        Exit Function

Err_Routine:
        Feldinhalt_Aendern = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Function

    End Function


#Region " Scan"
    ''' <summary>
    ''' Opens the scan form non-modally, passing this instance to its constructor, and presets the
    ''' option buttons and selection text from Elo.intType and Elo.strAuswahl. The result is never
    ''' assigned, so it is False, and errors are ignored.
    ''' </summary>
    Public Function Scan_Form() As Boolean

        On Error Resume Next

        Dim strProcName As String = "Scan_Form"
        Dim objForm As New frmBelegScannen(Me)
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)
        objForm.Show()

        ' Unlike Suchen_Form, 0 has no option of its own here and falls through to EvrovanWord.
        If Elo.intType = 1 Then
            objForm.optDebitoren.Checked = True
        ElseIf Elo.intType = 2 Then
            objForm.optKreditoren.Checked = True
        Else
            objForm.optEvrovanWord.Checked = True
        End If
        objForm.cboAuswahl.Text = Elo.strAuswahl

        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)

    End Function

    ''' <summary>
    ''' Shows the scan dialog, then waits in a DoEvents loop while Funktionen.blnScanDialogIsOpen is
    ''' True. The call returns only once that flag is cleared, and the UI keeps processing messages
    ''' meanwhile. If the flag is already False when the loop starts, the method returns at once.
    ''' Per the log text, the defaults 2 and 0 mean single scan and preview.
    ''' </summary>
    Public Function ScanDialog_Form(Optional ByVal intStapelOderEinzel As Integer = 2, Optional ByVal intScanProfil As Integer = 0) As Boolean

        On Error Resume Next

        Dim strProcName As String = "ScanDialog_Form"
        Dim objForm As New frmScanDialog
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)
        Log.WriteInLogFile("StapelOderEinzel=" & intStapelOderEinzel & " (1=Stapel, 2=Einzel)", Log.TypeFunction.Log)
        Log.WriteInLogFile("ScanProfil=" & intScanProfil & " (0=Vorschau,1-4 Profil)", Log.TypeFunction.Log)

        ' Mode and profile are set on the form before Show, so they are in place when it opens.
        objForm.intStapelOderEinzel = intStapelOderEinzel
        objForm.intScanProfil = intScanProfil

        objForm.Show()

        Do While Funktionen.blnScanDialogIsOpen
            System.Windows.Forms.Application.DoEvents()
        Loop

        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)

    End Function
    ''' <summary>
    ''' Starts the scan through Elo directly, without a form. True only means the call did not
    ''' throw.
    ''' </summary>
    Public Function ScanInPostbox(ByVal intStapelOderEinzel As Integer, ByVal intScanProfil As Integer) As Boolean

        On Error GoTo Err_Routine

        Dim strProcName As String = "ScanInPostbox"
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionBegin)
        Log.WriteInLogFile("StapelOderEinzel=" & intStapelOderEinzel, Log.TypeFunction.Log)
        Log.WriteInLogFile("ScanProfil=" & intScanProfil, Log.TypeFunction.Log)

        Elo.ELO_StartScan(intStapelOderEinzel, intScanProfil)
        ScanInPostbox = True

Exit_Function:
        Log.WriteInLogFile("---[" & strProcName & "]---", Log.TypeFunction.FunctionEnd)
        Exit Function

Err_Routine:
        ScanInPostbox = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Function
    End Function
    ''' <summary>
    ''' Stores default mode and profile in Funktionen. No value is assigned, so the result is
    ''' Nothing, and errors are ignored.
    ''' </summary>
    Public Function SetParameter(ByVal intStapelOderEinzel As Integer, ByVal intScanProfil As Integer) As Object

        On Error Resume Next

        Funktionen.intStapelOderEinzel_Vorgabe = intStapelOderEinzel
        Funktionen.intScanProfil_Vorgabe = intScanProfil

    End Function
#End Region

#Region " Properties"
    ''' <summary>
    ''' The getter always returns an empty string, and the setter stores the value in Elo.strPNr.
    ''' The same pattern holds for each txt property below: values can be set from the caller but
    ''' not read back.
    ''' </summary>
    Public Property txtPNr() As String
        Get
            txtPNr = ""
        End Get
        Set(ByVal Value As String)
            Elo.strPNr = Value
        End Set
    End Property

    Public Property txtKzBez() As String
        Get
            txtKzBez = ""
        End Get
        Set(ByVal Value As String)
            Elo.strKzBez = Value
        End Set
    End Property

    Public Property txtBez() As String
        Get
            txtBez = ""
        End Get
        Set(ByVal Value As String)
            Elo.strBez = Value
        End Set
    End Property

    Public Property txtKdNr() As String
        Get
            txtKdNr = ""
        End Get
        Set(ByVal Value As String)
            Elo.strKdNr = Value
        End Set
    End Property

    Public Property txtKdRefNr() As String
        Get
            txtKdRefNr = ""
        End Get
        Set(ByVal Value As String)
            Elo.strKdRefNr = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored in Elo.strNummer; the getter returns an empty string.
    ''' </summary>
    Public Property txtNummer() As String
        Get
            txtNummer = ""
        End Get
        Set(ByVal Value As String)
            Elo.strNummer = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored in Elo.strBelNr; the getter returns an empty string.
    ''' </summary>
    Public Property txtBelNr() As String
        Get
            txtBelNr = ""
        End Get
        Set(ByVal Value As String)
            Elo.strBelNr = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored in Elo.strArt; the getter returns an empty string.
    ''' </summary>
    Public Property txtArt() As String
        Get
            txtArt = ""
        End Get
        Set(ByVal Value As String)
            Elo.strArt = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored in Elo.strDatum as text, unchecked; the getter returns an empty string.
    ''' </summary>
    Public Property txtDatum() As String
        Get
            txtDatum = ""
        End Get
        Set(ByVal Value As String)
            Elo.strDatum = Value
        End Set
    End Property
    ''' <summary>
    ''' The value stored in Elo.strAuswahl becomes the combo box text in Suchen_Form and Scan_Form.
    ''' Reading the property returns an empty string.
    ''' </summary>
    Public Property txtAuswahl() As String
        Get
            txtAuswahl = ""
        End Get
        Set(ByVal Value As String)
            Elo.strAuswahl = Value
        End Set
    End Property

    ''' <summary>
    ''' Written to Elo.intType. Suchen_Form reads 0 to 2 as all, Debitoren and Kreditoren, and any
    ''' other value as EvrovanWord.
    ''' </summary>
    Public Property bytType() As Byte
        Get
            ' Reading always yields 0, whatever was set.
            bytType = 0
        End Get
        Set(ByVal Value As Byte)
            Elo.intType = Value
        End Set
    End Property


#End Region


End Class
