' Wraps an archive client object to tag and file business documents under three index masks,
' Debitor, Kreditor and EvrovanWord, and to rewrite index values on documents already filed. A
' session starts with Starten or Archvierung_Starten, which log in and, in Starten's case, copy
' settings from ELOVorgaben into private fields that the later methods read. Filing one document
' is a fixed pair of calls: a Verschlagworten_ method fills the index fields of the postbox entry,
' and with versioning active it first lets the user pick an existing document. The matching
' Ablegen_ method then either attaches the file to that document as a new version or moves the
' entry into a year-based folder path. The stored version ID in _ELOCurrentVersionDocObjectId is
' the state handed from the first call to the second.
Imports System.IO
Imports Quatero.Basis.Vorgaben

Public Class ELO

#Region "Konstruktor"
    ''' <summary>
    ''' Creates the settings object and the ELOStruct helper, which receives this instance. No
    ''' archive object is made here: Starten creates one, and the ELOObject property creates one on
    ''' first read.
    ''' </summary>
    Public Sub New()
        
        Me.ELOVorgaben = New ELOVorgaben()
        _ELOStruct = New ELOStruct(Me)
        
    End Sub
#End Region

#Region "Methode"
    ''' <summary>
    ''' Opens a session. It replaces the archive object, copies the versioning and status-flag
    ''' settings into fields, logs in and sets the window state. Returns False only when EloWindow
    ''' reports failure, and in that case the version check below is skipped. There is no error
    ''' handler here, so an exception from login or the structure step reaches the caller.
    ''' </summary>
    Public Function Starten( ByVal nWindowState As WindowState) As Boolean
        
        ' A new object on every call, so any earlier session object held in the field is dropped
        ' before login.
        Me._ELOObject = New ELOObject()
        ' These fields are snapshots read by the check, tagging and field-change methods. Changes
        ' made to ELOVorgaben after this call have no effect until Starten runs again.
        _ELOVersionierungAktiv = Me.ELOVorgaben.ELOVersionierungAktiv
        _ELOStatusFlagAktiv = Me.ELOVorgaben.ELOStatusFlagAktiv
        _ELOStatusFlagNameDebitor = Me.ELOVorgaben.ELOStatusFlagNameDebitor
        _ELOStatusFlagNameKreditor = Me.ELOVorgaben.ELOStatusFlagNameKreditor
        _ELOStatusFlagNameEvrovanWord = Me.ELOVorgaben.ELOStatusFlagNameEvrovanWord
        
        ' With NewLogin set, the client is logged out with LOGOUTNOQUIT before logging in again.
        ' DoEvents lets pending window messages run before each of these client calls.
        If (Me.ELOVorgaben.NewLogin) Then
            
            System.Windows.Forms.Application.DoEvents()
            Me._ELOObject.Logout(ELOObject.LogoutOption.LOGOUTNOQUIT)
            
        End If
        
        System.Windows.Forms.Application.DoEvents()
        Me._ELOObject.Login()
        If (Me._ELOObject.EloWindow(nWindowState) = False) Then Return False
        
        ' The stored version number is compared with a literal held in code. When they differ, the
        ' literal is written to the settings first, then NeueDLLVersion gets the new and old
        ' values. The structure step therefore runs once per change of the literal, not on every
        ' start.
        Dim strLetzteVersion As String = Me.ELOVorgaben.VersionNrNeu
        
        Dim strNeueVersion As String = "14.0002"
        If (strNeueVersion <> strLetzteVersion) Then
            
            Log.WriteInLogFile("NeueVersion=" & strNeueVersion, Log.TypeFunction.Log)
            Me.ELOVorgaben.SetVersionNrNeu(strNeueVersion)
            'Struktur anlegen
            ELOStructObj.NeueDLLVersion(strNeueVersion, strLetzteVersion)
            
        End If
        
        Return True
        
    End Function
    
    ''' <summary>
    ''' Reports whether the client postbox is empty, using the count returned by UpdatePostbox: 0 or
    ''' less means empty. With ShowMsgBox set, a non-empty postbox also shows a warning. Any error
    ''' ends in False, so a failed check reads the same as a full postbox.
    ''' </summary>
    Public Function IsPostboxLeer(Optional ByVal ShowMsgBox As Boolean = False) As Boolean
        
        On Error GoTo err_Renamed
        Log.WriteInLogFile("---[IsPostboxLeer]---", Log.TypeFunction.FunctionBegin)
        
        ' The field is tested rather than the ELOObject property, which would create a new object
        ' instead of reporting the missing session. Without a session the method shows a message
        ' and returns False, leaving before the end-of-function log line.
        If Me._ELOObject Is Nothing Then
            
            MsgBox("Erst ELO Starten!", MsgBoxStyle.Exclamation, "ELO")
            Exit Function
            
        End If
        If (Me._ELOObject.UpdatePostbox() > 0) Then
            
            IsPostboxLeer = False
            If ShowMsgBox Then MsgBox("Es können keine Dokumente archiviert werden." & vbCrLf & vbCrLf & "Vermutlich befinden sich noch Dokumente in der Postbox." & vbCrLf & "Die Postbox muss vor der Archivierung immer leer sein.", MsgBoxStyle.Exclamation, "!!! ACHTUNG !!!")
        Else
            IsPostboxLeer = True
        End If
        
        Exit_Renamed:
        Log.WriteInLogFile("---[IsPostboxLeer]---", Log.TypeFunction.FunctionEnd)
        Exit Function
        
        err_Renamed: 
        IsPostboxLeer = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Renamed
        
    End Function
    
    'Archivierungsablauf Debitoren:
    '1.Funktion: CheckDebitorVersionExists -> Belegversionierung, Rückgabewert aktuelle DokumentId=>Me._ELOCurrentVersionDocObjectId
    '2.Funktion: Verschlagworten_Debitor -> Verschlagworten und Verschieben der neuen Version in die Postbox
    '3.Funktion: Ablegen_Debitor (nach Verschlagworten und Verschieben in die Postbox and die aktuelle Stelle
    Public Function CheckDebitorVersionExists(ByVal intType As ELOStruct.AblageortDebitor _
    , Optional ByVal strPNr As String = "" _
    , Optional ByVal strKzBez As String = "" _
    , Optional ByVal strBez As String = "" _
    , Optional ByVal strKdNr As String = "" _
    , Optional ByVal strKdRefNr As String = "" _
    , Optional ByVal strAngNr As String = "" _
    , Optional ByVal strABNr As String = "" _
    , Optional ByVal strBlNr As String = "" _
    , Optional ByVal strGsNr As String = "" _
    , Optional ByVal strLsNr As String = "" _
    , Optional ByVal strMahnNr As String = "" _
    , Optional ByVal strMBLNr As String = "" _
    , Optional ByVal strRechNr As String = "" _
    , Optional ByVal strDatum As String = "") As Integer
        
        ' Searches the Debitor mask for filed documents with the same key number and lets the user
        ' pick one as the target for a new version. Returns the chosen object ID, or 0 when a
        ' required key is missing, nothing matches, the dialog is cancelled or an error occurs.
        ' Only the key fields of the given intType go into the search. The other parameters are
        ' not read here; Verschlagworten_Debitor passes all of its values through unchanged.
        On Error GoTo err_Renamed
        Dim blnRetVal As Integer = 0
        Log.WriteInLogFile("---[CheckDebitorVersionExists]---", Log.TypeFunction.FunctionBegin)
        
        ' Folder name that a hit's tree path must contain. It stays 'undefiniert' when intType
        ' matches none of the cases below.
        Dim strOrdner As String = "undefiniert"
        'Maske aufrufen
        Dim intMaskenID As Integer = Me._ELOObject.LookupMaskName("Debitor")
        
        'StatusFeldID der Maske ermitteln
        Dim intStatusFeldID As Integer = 0
        ' The status field is located by its key name, not by a fixed index. Indexes 0 to 10 hold
        ' the Debitor number fields, so the scan starts at 11 and stops at the first match up to
        ' 40. A result of 0 means no status field, and nothing is written to it.
        If _ELOStatusFlagAktiv Then
            If Me._ELOObject.ReadObjMask(intMaskenID) Then
                Dim strStatusFeldName As String
                For j As Integer = 11 To 40
                    strStatusFeldName = Me._ELOObject.GetObjAttribKey(j)
                    If Not (strStatusFeldName Is Nothing) Then
                        If strStatusFeldName = _ELOStatusFlagNameDebitor Then
                            intStatusFeldID = j
                            Exit For
                        End If
                    End If
                Next
            End If
        End If
        
        ' Prepares the object whose field values the search below runs with. Short name, memo and
        ' indexes 0 to 10 are cleared first, so values left from an earlier object cannot narrow
        ' the search; only the keys of the chosen case remain. The status field is cleared the
        ' same way. intBuff is overwritten by the hit count further down.
        Dim intBuff As Integer = Me._ELOObject.PrepareObjectEx(-3, 0, intMaskenID, False)
        Me._ELOObject.ObjShort = ""
        Me._ELOObject.ObjMemo = ""
        Me._ELOObject.SetObjAttrib(0, "")
        Me._ELOObject.SetObjAttrib(1, "")
        Me._ELOObject.SetObjAttrib(2, "")
        Me._ELOObject.SetObjAttrib(3, "")
        Me._ELOObject.SetObjAttrib(4, "")
        Me._ELOObject.SetObjAttrib(5, "")
        Me._ELOObject.SetObjAttrib(6, "")
        Me._ELOObject.SetObjAttrib(7, "")
        Me._ELOObject.SetObjAttrib(8, "")
        Me._ELOObject.SetObjAttrib(9, "")
        Me._ELOObject.SetObjAttrib(10, "")
        'StatusFeldID der Maske ermitteln
        If intStatusFeldID > 0 Then Me._ELOObject.SetObjAttrib(intStatusFeldID, "")
        
        ' Each case checks its required keys and leaves with 0 when one is Nothing or empty, so no
        ' search runs without a key. Such an exit skips the end-of-function log line. Example:
        ' RECHNUNG with strRechNr '4711' searches index 10 for '4711' and keeps only hits whose
        ' path contains 'Rechnungen'.
        Select Case intType
            Case ELOStruct.AblageortDebitor.ANGEBOT
                If (strPNr Is Nothing) OrElse (strPNr = "") Then Exit Function
                If (strAngNr Is Nothing) OrElse (strAngNr = "") Then Exit Function
                'Nur am Angebotsbogen vorhandene SQL Felder als Suchkriterium aufnehmen!!!
                Me._ELOObject.SetObjAttrib(0, strPNr)
                Log.WriteInLogFile("PNr:" & strPNr, Log.TypeFunction.Log)
                Me._ELOObject.SetObjAttrib(3, strAngNr)
                Log.WriteInLogFile("AngNr:" & strAngNr, Log.TypeFunction.Log)
                strOrdner = "Angebote"
            Case ELOStruct.AblageortDebitor.GUTSCHRIFT
                If (strGsNr Is Nothing) OrElse (strGsNr = "") Then Exit Function
                Me._ELOObject.SetObjAttrib(6, strGsNr)
                Log.WriteInLogFile("GsNr:" & strGsNr, Log.TypeFunction.Log)
                strOrdner = "Gutschriften"
            Case ELOStruct.AblageortDebitor.LIEFERSCHEIN
                If (strLsNr Is Nothing) OrElse (strLsNr = "") Then Exit Function
                Me._ELOObject.SetObjAttrib(7, strLsNr)
                Log.WriteInLogFile("LsNr:" & strLsNr, Log.TypeFunction.Log)
                strOrdner = "Lieferscheine"
            Case ELOStruct.AblageortDebitor.RECHNUNG
                If (strRechNr Is Nothing) OrElse (strRechNr = "") Then Exit Function
                Me._ELOObject.SetObjAttrib(10, strRechNr)
                Log.WriteInLogFile("RechNr:" & strRechNr, Log.TypeFunction.Log)
                strOrdner = "Rechnungen"
            Case ELOStruct.AblageortDebitor.MAHNUNG
                ' Dunning letters are found by customer number in index 1 plus the exact memo text
                ' from strBez. strMahnNr is not part of this search.
                If (strKdNr Is Nothing) OrElse (strKdNr = "") Then Exit Function
                If (strBez Is Nothing) OrElse (strBez = "") Then Exit Function
                'Nummer ist zwingend notwendig!!!
                Me._ELOObject.SetObjAttrib(1, strKdNr)
                Log.WriteInLogFile("KdNr:" & strKdNr, Log.TypeFunction.Log)
                'der Memotext sollte einen Zusatz bei der Neuvergabe bekommen (sonst doppelte Nummer für KurzBez, nicht möglich.
                Me._ELOObject.ObjMemo = strBez
                Log.WriteInLogFile("Memo:" & strBez, Log.TypeFunction.Log)
                strOrdner = "Mahnungen"
            Case ELOStruct.AblageortDebitor.AUFTRAGSBESTÄTIGUNG
                If (strABNr Is Nothing) OrElse (strABNr = "") Then Exit Function
                Me._ELOObject.SetObjAttrib(4, strABNr)
                Log.WriteInLogFile("ABNr:" & strABNr, Log.TypeFunction.Log)
                strOrdner = "Auftragsbestätigungen"
            Case ELOStruct.AblageortDebitor.BLANKETT
                If (strBlNr Is Nothing) OrElse (strBlNr = "") Then Exit Function
                Me._ELOObject.SetObjAttrib(5, strBlNr)
                Log.WriteInLogFile("BlNr:" & strBlNr, Log.TypeFunction.Log)
                strOrdner = "Blankett"
            Case ELOStruct.AblageortDebitor.MATERIALBEDARFSLISTE
                If (strMBLNr Is Nothing) OrElse (strMBLNr = "") Then Exit Function
                Me._ELOObject.SetObjAttrib(9, strMBLNr)
                Log.WriteInLogFile("MBLNr:" & strMBLNr, Log.TypeFunction.Log)
                strOrdner = "Materialbedarfslisten"
            Case ELOStruct.AblageortDebitor.KUNDENDIENSTBERICHT
                ' Service reports need both the project number in index 0 and the customer number
                ' in index 1.
                If (strPNr Is Nothing) OrElse (strPNr = "") Then Exit Function
                If (strKdNr Is Nothing) OrElse (strKdNr = "") Then Exit Function
                Me._ELOObject.SetObjAttrib(0, strPNr)
                Log.WriteInLogFile("PNr:" & strPNr, Log.TypeFunction.Log)
                Me._ELOObject.SetObjAttrib(1, strKdNr)
                Log.WriteInLogFile("KdNr:" & strKdNr, Log.TypeFunction.Log)
                strOrdner = "Kundendienstberichte"
            Case ELOStruct.AblageortDebitor.ARBEITSAUFTRÄGE
                ' AUFTRAGSBESTÄTIGUNG and ARBEITSAUFTRÄGE both search index 4 with strABNr. Only
                ' the folder filter below tells their hits apart: 'Auftragsbestätigungen' or
                ' 'Arbeitsaufträge'.
                If (strABNr Is Nothing) OrElse (strABNr = "") Then Exit Function
                Me._ELOObject.SetObjAttrib(4, strABNr)
                Log.WriteInLogFile("ABNr:" & strABNr, Log.TypeFunction.Log)
                strOrdner = "Arbeitsaufträge"
        End Select
        
        ' Runs the search without showing it in the client. The result is the hit count, and 0 or
        ' less means no hits.
        intBuff = Me._ELOObject.DoInvisibleSearch
        Log.WriteInLogFile("Debitoren gefunden: " & intBuff, Log.TypeFunction.Log)
        
        If intBuff > 0 Then
            Dim iEntryID As Integer
            Dim eloDokument As ELODokumentBase
            Dim eloDokumente As New System.Collections.Generic.List(Of ELODokumentBase)()
            ' Hits are requested by the constant 268435456 plus the zero-based counter, so the
            ' third hit is read as 268435458. Each hit is selected with GotoId and loaded with
            ' PrepareObjectEx, so that ObjShort, ObjXDate and the tree path refer to that hit. A
            ' hit failing any step is left out without a message.
            For iZaehler As Integer = 0 To intBuff - 1
                iEntryID = Me._ELOObject.GetEntryId(268435456 + iZaehler)
                If iEntryID > 0 Then
                    If Me._ELOObject.GotoId(iEntryID) > 0 Then
                        If Me._ELOObject.PrepareObjectEx(iEntryID, 0, intMaskenID, False) > 0 Then
                            ' The path is built from short names, with 1000 passed as the length
                            ' argument.
                            Dim strTreePath As String = Me._ELOObject.GetTreePath(ELOObject.TypeGetTreePathMode.Kurzbezeichnung, 1000)
                            If Not (strTreePath Is Nothing) AndAlso strTreePath.Length > 0 Then
                                ' Case-insensitive substring test: a hit is kept when the folder
                                ' name occurs in its path at any position after the first
                                ' character. With strOrdner still 'undefiniert', only paths
                                ' containing that text are kept.
                                If strTreePath.ToUpper.IndexOf(strOrdner.ToUpper) > 0 Then
                                    eloDokument = New ELODokumentBase()
                                    eloDokument.ObjectID = iEntryID
                                    eloDokument.Kurzbezeichnung = Me._ELOObject.ObjShort
                                    eloDokument.Datum = Me._ELOObject.ObjXDate
                                    eloDokument.TreePath = strTreePath
                                    eloDokumente.Add(eloDokument)
                                End If
                            End If
                        End If
                    End If
                End If
            Next
            ' The dialog receives the candidate list and this instance. Only OK together with a
            ' selected document sets the return value. Closing or cancelling leaves 0, which makes
            ' Ablegen_Debitor move the new file instead of versioning it.
            If eloDokumente.Count > 0 Then
                Dim frmDokumentAuswahl As New ELODokumentAuswahl(eloDokumente, Me)
                frmDokumentAuswahl.ShowDialog()
                If (frmDokumentAuswahl.DialogResult = Windows.Forms.DialogResult.OK) AndAlso (frmDokumentAuswahl.AuswahlEloDoc IsNot Nothing) Then
                    blnRetVal = frmDokumentAuswahl.AuswahlEloDoc.ObjectID
                End If
            End If
        Else
            Log.WriteInLogFile("Keine Dokumente zur angegebenen Nummer gefunden.", Log.TypeFunction.Log)
        End If
        Exit_Renamed:
        Log.WriteInLogFile("---[CheckDebitorVersionExists]---", Log.TypeFunction.FunctionEnd)
        Return blnRetVal
        
        err_Renamed: 
        ' Errors are logged and resumed at the exit label, which returns the current value of
        ' blnRetVal, normally 0.
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Renamed
        
    End Function
    
    ''' <summary>
    ''' Tags the current postbox entry on the Debitor mask with the given values. With versioning
    ''' active it first runs CheckDebitorVersionExists and stores the chosen ID for Ablegen_Debitor,
    ''' so the selection dialog appears before any field is written. Returns True on every path,
    ''' including the error path; failures appear only in the log.
    ''' </summary>
    Public Function Verschlagworten_Debitor(Optional ByVal strPNr As String = "" _
        , Optional ByVal strKzBez As String = "" _
        , Optional ByVal strBez As String = "" _
        , Optional ByVal strKdNr As String = "" _
        , Optional ByVal strKdRefNr As String = "" _
        , Optional ByVal strAngNr As String = "" _
        , Optional ByVal strABNr As String = "" _
        , Optional ByVal strBlNr As String = "" _
        , Optional ByVal strGsNr As String = "" _
        , Optional ByVal strLsNr As String = "" _
        , Optional ByVal strMahnNr As String = "" _
        , Optional ByVal strMBLNr As String = "" _
        , Optional ByVal strRechNr As String = "" _
        , Optional ByVal strDatum As String = "" _
        , Optional ByVal PDFArchivierung As Boolean = False _
        , Optional ByVal intType As ELOStruct.AblageortDebitor = ELOStruct.AblageortDebitor.RECHNUNG) As Boolean
        
        On Error GoTo err_Renamed
        Log.WriteInLogFile("---[Verschlagworten_Debitor]---", Log.TypeFunction.FunctionBegin)
        
        ' Uses the ELOObject property, which creates an object when none exists. A missing mask
        ' raises 9999, which the handler logs before returning True.
        Dim intMaskenID As Integer = Me.ELOObject.LookupMaskName("Debitor")
        If intMaskenID = 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.FunctionBegin)
            Err.Raise(9999)
        End If
        
        ' The stored ID is overwritten on every call while versioning is active, and becomes 0
        ' when nothing was chosen. With versioning off the field keeps its value, and
        ' Ablegen_Debitor ignores it in that case.
        If _ELOVersionierungAktiv Then
            _ELOCurrentVersionDocObjectId = CheckDebitorVersionExists(intType, strPNr, strKzBez, strBez, strKdNr, strKdRefNr, strAngNr, strABNr, strBlNr, strGsNr, strLsNr, strMahnNr, strMBLNr, strRechNr, strDatum)
        End If

        ' Refreshes the postbox before the entry is prepared.
        Me.ELOObject.UpdatePostbox()

        Dim intBuff As Integer
        ' PDF archiving prepares through PrepareObject with 0 and 4. Otherwise PrepareObjectEx
        ' with -1 and True is used, and only that path adds a postbox file further down.
        If PDFArchivierung Then
            intBuff = Me.ELOObject.PrepareObject(0, 4, intMaskenID, False)
        Else
            intBuff = Me.ELOObject.PrepareObjectEx(-1, 0, intMaskenID, True)
        End If

        Log.WriteInLogFile("intBuff=" & intBuff, Log.TypeFunction.Log)

        ' Besides positive results, the codes -5 and -7 are also treated as success. Any other
        ' value raises 9999 and skips all field writes.
        If (intBuff > 0 Or intBuff = -5 Or intBuff = -7) Then                                                                                     ' Objektvorbereitung erfolgreich?
            ' Every field is written, even with empty strings, so the entry ends up with exactly
            ' the caller's values. Indexes 0 to 10 are the same ones searched in
            ' CheckDebitorVersionExists and rewritten for this mask in Feldinhalt_Aendern.
            Me.ELOObject.ObjShort = strKzBez
            Log.WriteInLogFile("setzten von strKzBez=" & strKzBez, Log.TypeFunction.Log)
            
            Me.ELOObject.ObjXDate = strDatum
            Log.WriteInLogFile("setzten von strDatum=" & strDatum, Log.TypeFunction.Log)
            
            Me.ELOObject.ObjMemo = strBez
            Log.WriteInLogFile("setzten von strBez=" & strBez, Log.TypeFunction.Log)
            
            ' Each SetObjAttrib result is only logged; a failed write does not stop the method.
            Dim ELORetVal As Boolean
            ELORetVal = Me.ELOObject.SetObjAttrib(0, strPNr) 'PNr
            Log.WriteInLogFile("setzten von strPNr=" & ELORetVal, Log.TypeFunction.Log)
            
            ELORetVal = Me.ELOObject.SetObjAttrib(1, strKdNr) 'KdNr\
            Log.WriteInLogFile("setzten von strKdNr=" & ELORetVal, Log.TypeFunction.Log)
            
            ELORetVal = Me.ELOObject.SetObjAttrib(2, strKdRefNr) 'KdRefNr\
            Log.WriteInLogFile("setzten von strKdRefNr=" & ELORetVal, Log.TypeFunction.Log)
            
            ELORetVal = Me.ELOObject.SetObjAttrib(3, strAngNr) 'AngNr
            Log.WriteInLogFile("setzten von strAngNr=" & ELORetVal, Log.TypeFunction.Log)
            
            ELORetVal = Me.ELOObject.SetObjAttrib(4, strABNr) 'ABNr
            Log.WriteInLogFile("setzten von strABNr=" & ELORetVal, Log.TypeFunction.Log)
            
            ELORetVal = Me.ELOObject.SetObjAttrib(5, strBlNr) 'BlNr
            Log.WriteInLogFile("setzten von strBlNr=" & ELORetVal, Log.TypeFunction.Log)

            ELORetVal = Me.ELOObject.SetObjAttrib(6, strGsNr) 'GsNr
            Log.WriteInLogFile("setzten von strGsNr=" & ELORetVal, Log.TypeFunction.Log)

            ELORetVal = Me.ELOObject.SetObjAttrib(7, strLsNr) 'LsNr
            Log.WriteInLogFile("setzten von strLsNr=" & ELORetVal, Log.TypeFunction.Log)
            
            ELORetVal = Me.ELOObject.SetObjAttrib(8, strMahnNr) 'MahnNr
            Log.WriteInLogFile("setzten von strMahnNr=" & ELORetVal, Log.TypeFunction.Log)
            
            ELORetVal = Me.ELOObject.SetObjAttrib(9, strMBLNr) 'MBLNr
            Log.WriteInLogFile("setzten von strMBLNr=" & ELORetVal, Log.TypeFunction.Log)
            
            ELORetVal = Me.ELOObject.SetObjAttrib(10, strRechNr) 'RechNr
            Log.WriteInLogFile("setzten von strRechNr=" & ELORetVal, Log.TypeFunction.Log)
            
            ' Only the non-PDF path calls AddPostboxFile, with an empty file name. Its result is
            ' logged, not checked.
            If (Not PDFArchivierung) Then
                'Dokument anlegen
                ELORetVal = Me.ELOObject.AddPostboxFile("")
                Log.WriteInLogFile("AddPostboxFile=" & ELORetVal, Log.TypeFunction.Log)
            End If
        Else
            Err.Raise(9999)
        End If
        
        Exit_Renamed:
        Log.WriteInLogFile("---[Verschlagworten_Debitor]---", Log.TypeFunction.FunctionEnd)
        Return True
        
        err_Renamed: 
        Verschlagworten_Debitor = True
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Renamed
        
    End Function
    'Archivierungsablauf Debitoren:
    '1.Funktion: CheckDebitorVersionExists -> Belegversionierung, Rückgabewert aktuelle DokumentId=>Me._ELOCurrentVersionDocObjectId
    '2.Funktion: Verschlagworten_Debitor -> Verschlagworten und Verschieben der neuen Version in die Postbox
    '3.Funktion: Ablegen_Debitor (nach Verschlagworten und Verschieben in die Postbox and die aktuelle Stelle
    
    Public Function CheckKreditorVersionExists(ByVal intType As ELOStruct.AblageortKreditor _
    , Optional ByVal strPNr As String = "" _
    , Optional ByVal strKzBez As String = "" _
    , Optional ByVal strBez As String = "" _
    , Optional ByVal strKdNr As String = "" _
    , Optional ByVal strKdRefNr As String = "" _
    , Optional ByVal strBestNr As String = "" _
    , Optional ByVal strRechNr As String = "" _
    , Optional ByVal strBelNr As String = "" _
    , Optional ByVal strLsNr As String = "" _
    , Optional ByVal strGsNr As String = "" _
    , Optional ByVal strDatum As String = "") As Integer
        
        ' Same search-and-choose flow as CheckDebitorVersionExists, on the Kreditor mask,
        ' returning the chosen object ID or 0. Every case requires strKdNr, logged as LiefNr, in
        ' index 1 plus one document number. strPNr, strKzBez, strBez, strKdRefNr, strBelNr and
        ' strDatum are not read.
        On Error GoTo err_Renamed
        Dim blnRetVal As Integer = 0
        Log.WriteInLogFile("---[CheckKreditorVersionExists]---", Log.TypeFunction.FunctionBegin)
        
        Dim strOrdner As String = "undefiniert"
        'Maske aufrufen
        Dim intMaskenID As Integer = Me._ELOObject.LookupMaskName("Kreditor")
        
        'StatusFeldID der Maske ermitteln
        Dim intStatusFeldID As Integer = 0
        ' Kreditor number fields occupy indexes 0 to 7, so the status field scan starts at 8.
        If _ELOStatusFlagAktiv Then
            If Me._ELOObject.ReadObjMask(intMaskenID) Then
                Dim strStatusFeldName As String
                For j As Integer = 8 To 40
                    strStatusFeldName = Me._ELOObject.GetObjAttribKey(j)
                    If Not (strStatusFeldName Is Nothing) Then
                        If strStatusFeldName = _ELOStatusFlagNameKreditor Then
                            intStatusFeldID = j
                            Exit For
                        End If
                    End If
                Next
            End If
        End If
        
        ' Only indexes 0 to 7 are cleared, matching the fields this mask receives in
        ' Verschlagworten_Kreditor.
        Dim intBuff As Integer = Me._ELOObject.PrepareObjectEx(-3, 0, intMaskenID, False)
        Me._ELOObject.ObjShort = ""
        Me._ELOObject.ObjMemo = ""
        Me._ELOObject.SetObjAttrib(0, "")
        Me._ELOObject.SetObjAttrib(1, "")
        Me._ELOObject.SetObjAttrib(2, "")
        Me._ELOObject.SetObjAttrib(3, "")
        Me._ELOObject.SetObjAttrib(4, "")
        Me._ELOObject.SetObjAttrib(5, "")
        Me._ELOObject.SetObjAttrib(6, "")
        Me._ELOObject.SetObjAttrib(7, "")
        'StatusFeldID der Maske ermitteln
        If intStatusFeldID > 0 Then Me._ELOObject.SetObjAttrib(intStatusFeldID, "")
        
        ' Key indexes on this mask: 3 BestNr, 4 RechNr, 6 LsNr, 7 GsNr. RECHNUNG and MAHNUNG both
        ' search index 4 with strRechNr and differ only in the folder filter, 'Rechnungen' or
        ' 'Mahnungen'.
        Select Case intType
            Case ELOStruct.AblageortKreditor.BESTELLUNG
                If (strKdNr Is Nothing) OrElse (strKdNr = "") Then Exit Function
                If (strBestNr Is Nothing) OrElse (strBestNr = "") Then Exit Function
                'Nur am Bestellbogen vorhandene SQL Felder als Suchkriterium aufnehmen!!!
                Me._ELOObject.SetObjAttrib(1, strKdNr)
                Log.WriteInLogFile("LiefNr:" & strKdNr, Log.TypeFunction.Log)
                Me._ELOObject.SetObjAttrib(3, strBestNr)
                Log.WriteInLogFile("BestNr:" & strBestNr, Log.TypeFunction.Log)
                strOrdner = "Bestellungen"
            Case ELOStruct.AblageortKreditor.RECHNUNG
                If (strKdNr Is Nothing) OrElse (strKdNr = "") Then Exit Function
                If (strRechNr Is Nothing) OrElse (strRechNr = "") Then Exit Function
                'Nur am Bestellbogen vorhandene SQL Felder als Suchkriterium aufnehmen!!!
                Me._ELOObject.SetObjAttrib(1, strKdNr)
                Log.WriteInLogFile("LiefNr:" & strKdNr, Log.TypeFunction.Log)
                Me._ELOObject.SetObjAttrib(4, strRechNr)
                Log.WriteInLogFile("RechNr:" & strRechNr, Log.TypeFunction.Log)
                strOrdner = "Rechnungen"
            Case ELOStruct.AblageortKreditor.LIEFERSCHEIN
                If (strKdNr Is Nothing) OrElse (strKdNr = "") Then Exit Function
                If (strLsNr Is Nothing) OrElse (strLsNr = "") Then Exit Function
                'Nur am Bestellbogen vorhandene SQL Felder als Suchkriterium aufnehmen!!!
                Me._ELOObject.SetObjAttrib(1, strKdNr)
                Log.WriteInLogFile("LiefNr:" & strKdNr, Log.TypeFunction.Log)
                Me._ELOObject.SetObjAttrib(6, strLsNr)
                Log.WriteInLogFile("LsNr:" & strLsNr, Log.TypeFunction.Log)
                strOrdner = "Lieferscheine"
            Case ELOStruct.AblageortKreditor.GUTSCHRIFTEN
                If (strKdNr Is Nothing) OrElse (strKdNr = "") Then Exit Function
                If (strGsNr Is Nothing) OrElse (strGsNr = "") Then Exit Function
                'Nur am Bestellbogen vorhandene SQL Felder als Suchkriterium aufnehmen!!!
                Me._ELOObject.SetObjAttrib(1, strKdNr)
                Log.WriteInLogFile("LiefNr:" & strKdNr, Log.TypeFunction.Log)
                Me._ELOObject.SetObjAttrib(7, strGsNr)
                Log.WriteInLogFile("GsNr:" & strGsNr, Log.TypeFunction.Log)
                strOrdner = "Gutschriften"
            Case ELOStruct.AblageortKreditor.MAHNUNG
                If (strKdNr Is Nothing) OrElse (strKdNr = "") Then Exit Function
                If (strRechNr Is Nothing) OrElse (strRechNr = "") Then Exit Function
                'Nur am Bestellbogen vorhandene SQL Felder als Suchkriterium aufnehmen!!!
                Me._ELOObject.SetObjAttrib(1, strKdNr)
                Log.WriteInLogFile("LiefNr:" & strKdNr, Log.TypeFunction.Log)
                Me._ELOObject.SetObjAttrib(4, strRechNr)
                Log.WriteInLogFile("RechNr:" & strRechNr, Log.TypeFunction.Log)
                strOrdner = "Mahnungen"
        End Select
        
        intBuff = Me._ELOObject.DoInvisibleSearch
        Log.WriteInLogFile("Kreditoren gefunden: " & intBuff, Log.TypeFunction.Log)
        
        If intBuff > 0 Then
            Dim iEntryID As Integer
            Dim eloDokument As ELODokumentBase
            Dim eloDokumente As New System.Collections.Generic.List(Of ELODokumentBase)()
            For iZaehler As Integer = 0 To intBuff - 1
                ' Same hit handling as the Debitor search: constant offset for GetEntryId, then
                ' GotoId, PrepareObjectEx and the folder test on the tree path.
                iEntryID = Me._ELOObject.GetEntryId(268435456 + iZaehler)
                If iEntryID > 0 Then
                    If Me._ELOObject.GotoId(iEntryID) > 0 Then
                        If Me._ELOObject.PrepareObjectEx(iEntryID, 0, intMaskenID, False) > 0 Then
                            Dim strTreePath As String = Me._ELOObject.GetTreePath(ELOObject.TypeGetTreePathMode.Kurzbezeichnung, 1000)
                            If Not (strTreePath Is Nothing) AndAlso strTreePath.Length > 0 Then
                                If strTreePath.ToUpper.IndexOf(strOrdner.ToUpper) > 0 Then
                                    eloDokument = New ELODokumentBase()
                                    eloDokument.ObjectID = iEntryID
                                    eloDokument.Kurzbezeichnung = Me._ELOObject.ObjShort
                                    eloDokument.Datum = Me._ELOObject.ObjXDate
                                    eloDokument.TreePath = strTreePath
                                    eloDokumente.Add(eloDokument)
                                End If
                            End If
                        End If
                    End If
                End If
            Next
            ' A result of 0 makes Ablegen_Kreditor move the entry instead of attaching a version.
            If eloDokumente.Count > 0 Then
                Dim frmDokumentAuswahl As New ELODokumentAuswahl(eloDokumente, Me)
                frmDokumentAuswahl.ShowDialog()
                If (frmDokumentAuswahl.DialogResult = Windows.Forms.DialogResult.OK) AndAlso (frmDokumentAuswahl.AuswahlEloDoc IsNot Nothing) Then
                    blnRetVal = frmDokumentAuswahl.AuswahlEloDoc.ObjectID
                End If
            End If
        Else
            Log.WriteInLogFile("Keine Dokumente zur angegebenen Nummer gefunden.", Log.TypeFunction.Log)
        End If
        Exit_Renamed:
        Log.WriteInLogFile("---[CheckKreditorVersionExists]---", Log.TypeFunction.FunctionEnd)
        Return blnRetVal
        
        err_Renamed: 
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Renamed
        
    End Function
    
    ''' <summary>
    ''' Kreditor counterpart of Verschlagworten_Debitor. It runs the optional version check,
    ''' refreshes the postbox, prepares the entry, writes indexes 0 to 7, and adds the postbox file
    ''' unless in PDF mode. The intType default BESTELLUNG only matters for the version check.
    ''' Returns True on every path.
    ''' </summary>
    Public Function Verschlagworten_Kreditor(Optional ByVal strPNr As String = "" _
        , Optional ByVal strKzBez As String = "" _
        , Optional ByVal strBez As String = "" _
        , Optional ByVal strKdNr As String = "" _
        , Optional ByVal strKdRefNr As String = "" _
        , Optional ByVal strBestNr As String = "" _
        , Optional ByVal strRechNr As String = "" _
        , Optional ByVal strBelNr As String = "" _
        , Optional ByVal strLsNr As String = "" _
        , Optional ByVal strGsNr As String = "" _
        , Optional ByVal strDatum As String = "" _
        , Optional ByVal PDFArchivierung As Boolean = False _
        , Optional ByVal intType As ELOStruct.AblageortKreditor = ELOStruct.AblageortKreditor.BESTELLUNG _
        ) As Boolean
        
        On Error GoTo err_Renamed
        Log.WriteInLogFile("---[Verschlagworten_Kreditor]---", Log.TypeFunction.FunctionBegin)
        
        Dim intMaskenID As Integer = Me.ELOObject.LookupMaskName("Kreditor")
        If intMaskenID = 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.FunctionBegin)
            Err.Raise(9999)
        End If
        
        ' The check receives the values in its own parameter order, which matches this method's
        ' order from strPNr to strDatum.
        If _ELOVersionierungAktiv Then
            _ELOCurrentVersionDocObjectId = CheckKreditorVersionExists(intType, strPNr, strKzBez, strBez, strKdNr, strKdRefNr, strBestNr, strRechNr, strBelNr, strLsNr, strGsNr, strDatum)
        End If
        
        Me.ELOObject.UpdatePostbox()
        
        Dim intBuff As Integer
        If PDFArchivierung Then
            intBuff = Me.ELOObject.PrepareObject(0, 4, intMaskenID, False)
        Else
            intBuff = Me.ELOObject.PrepareObjectEx(-1, 0, intMaskenID, True)
        End If
        
        Log.WriteInLogFile("intBuff=" & intBuff, Log.TypeFunction.Log)
        
        ' Same accepted preparation results as the Debitor path: positive, -5 or -7.
        If (intBuff > 0 Or intBuff = -5 Or intBuff = -7) Then                                                                                     ' Objektvorbereitung erfolgreich?
            
            Me.ELOObject.ObjShort = strKzBez
            Log.WriteInLogFile("setzten von strstrKzBez=" & strKzBez, Log.TypeFunction.Log)
            
            Me.ELOObject.ObjXDate = strDatum
            Log.WriteInLogFile("setzten von strDatum=" & strDatum, Log.TypeFunction.Log)
            
            Me.ELOObject.ObjMemo = strBez
            Log.WriteInLogFile("setzten von strBez=" & strBez, Log.TypeFunction.Log)
            
            Dim ELORetVal As Boolean
            ' On this mask index 4 is RechNr and index 6 is LsNr. The Debitor mask uses 10 and 7
            ' for those, and Feldinhalt_Aendern keeps the same split per mask.
            ELORetVal = Me.ELOObject.SetObjAttrib(0, strPNr) 'PNr
            Log.WriteInLogFile("setzten von strPNr=" & ELORetVal, Log.TypeFunction.Log)
            
            ELORetVal = Me.ELOObject.SetObjAttrib(1, strKdNr) 'KdNr\
            Log.WriteInLogFile("setzten von strKdNr=" & ELORetVal, Log.TypeFunction.Log)
            
            ELORetVal = Me.ELOObject.SetObjAttrib(2, strKdRefNr) 'KdRefNr\
            Log.WriteInLogFile("setzten von strKdRefNr=" & ELORetVal, Log.TypeFunction.Log)
            
            ELORetVal = Me.ELOObject.SetObjAttrib(3, strBestNr) 'BestNr
            Log.WriteInLogFile("setzten von strBestNr=" & ELORetVal, Log.TypeFunction.Log)
            
            ELORetVal = Me.ELOObject.SetObjAttrib(4, strRechNr) 'RechNr
            Log.WriteInLogFile("setzten von strRechNr=" & ELORetVal, Log.TypeFunction.Log)
            
            ELORetVal = Me.ELOObject.SetObjAttrib(5, strBelNr) 'BelNr
            Log.WriteInLogFile("setzten von strBelNr=" & ELORetVal, Log.TypeFunction.Log)
            
            ELORetVal = Me.ELOObject.SetObjAttrib(6, strLsNr) 'LsNr
            Log.WriteInLogFile("setzten von strLsNr=" & ELORetVal, Log.TypeFunction.Log)
            
            ELORetVal = Me.ELOObject.SetObjAttrib(7, strGsNr) 'GsNr
            Log.WriteInLogFile("setzten von strGsNr=" & ELORetVal, Log.TypeFunction.Log)
            
            If (Not PDFArchivierung) Then
                
                'Dokument anlegen
                ELORetVal = Me.ELOObject.AddPostboxFile("")
                Log.WriteInLogFile("AddPostboxFile=" & ELORetVal, Log.TypeFunction.Log)
                
            End If
            
        Else
            
            Err.Raise(9999)
            
        End If
        
        Exit_Renamed:
        Log.WriteInLogFile("---[Verschlagworten_Kreditor]---", Log.TypeFunction.FunctionEnd)
        Return True
        
        err_Renamed: 
        Verschlagworten_Kreditor = True
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Renamed
        
    End Function
    
    ''' <summary>
    ''' Tags a letter on the EvrovanWord mask. No version check is made for this mask. Returns True
    ''' on every path, also after an error.
    ''' </summary>
    Public Function Verschlagworten_EvrovanWord(Optional ByVal strKzBez As String = "" _
        , Optional ByVal strBez As String = "" _
        , Optional ByVal strArt As String = "" _
        , Optional ByVal strKdNr As String = "" _
        , Optional ByVal strDatum As String = "" _
        , Optional ByVal PDFArchivierung As Boolean = False _
        , Optional ByVal strPNr As String = "" _
        , Optional ByVal strBestNr As String = "") As Boolean
        
        On Error GoTo err_Renamed
        Log.WriteInLogFile("---[Verschlagworten_EvrovanWord]---", Log.TypeFunction.FunctionBegin)
        
        ' The mask is looked up by name on every call. A result of 0 raises 9999 and ends in the
        ' error handler.
        Dim intMaskenID As Integer = Me.ELOObject.LookupMaskName("EvrovanWord")
        If intMaskenID = 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.FunctionBegin)
            Err.Raise(9999)
        End If
        
        Me.ELOObject.UpdatePostbox()
        
        Dim intBuff As Integer
        ' As in the other tagging methods: PrepareObject in PDF mode, PrepareObjectEx otherwise.
        If PDFArchivierung Then
            intBuff = Me.ELOObject.PrepareObject(0, 4, intMaskenID, False)
        Else
            intBuff = Me.ELOObject.PrepareObjectEx(-1, 0, intMaskenID, True)
        End If
        
        Log.WriteInLogFile("intBuff=" & intBuff, Log.TypeFunction.Log)
        
        If (intBuff > 0 Or intBuff = -5 Or intBuff = -7) Then                                                                                     ' Objektvorbereitung erfolgreich?
            
            Me.ELOObject.ObjShort = strKzBez
            Log.WriteInLogFile("setzten von strstrKzBez=" & strKzBez, Log.TypeFunction.Log)
            
            Me.ELOObject.ObjXDate = strDatum
            Log.WriteInLogFile("setzten von strDatum=" & strDatum, Log.TypeFunction.Log)
            
            Me.ELOObject.ObjMemo = strBez
            Log.WriteInLogFile("setzten von strBez=" & strBez, Log.TypeFunction.Log)
            
            Dim ELORetVal As Boolean
            ' EvrovanWord field order: 0 Art, 1 KdNr, 2 PNr, 3 BestNr. Feldinhalt_Aendern and
            ' FeldAdressName_Aendern rely on the same indexes.
            ELORetVal = Me.ELOObject.SetObjAttrib(0, strArt) 'Art
            Log.WriteInLogFile("setzten von strArt=" & ELORetVal, Log.TypeFunction.Log)
            
            ELORetVal = Me.ELOObject.SetObjAttrib(1, strKdNr) 'KdNr
            Log.WriteInLogFile("setzten von strKdNr=" & ELORetVal, Log.TypeFunction.Log)
            
            ELORetVal = Me.ELOObject.SetObjAttrib(2, strPNr) 'PNr
            Log.WriteInLogFile("setzten von strPNr=" & ELORetVal, Log.TypeFunction.Log)
            
            ELORetVal = Me.ELOObject.SetObjAttrib(3, strBestNr) 'Bestellnummer
            Log.WriteInLogFile("setzten von strBestNr=" & ELORetVal, Log.TypeFunction.Log)
            
            If (Not PDFArchivierung) Then
                
                'Dokument anlegen
                ELORetVal = Me.ELOObject.AddPostboxFile("")
                Log.WriteInLogFile("AddPostboxFile=" & ELORetVal, Log.TypeFunction.Log)
                
            End If
            
        Else
            
            Err.Raise(9999)
            
        End If
        
        Exit_Renamed:
        Log.WriteInLogFile("---[Verschlagworten_EvrovanWord]---", Log.TypeFunction.FunctionEnd)
        Return True
        
        err_Renamed: 
        Verschlagworten_EvrovanWord = True
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Renamed
        
    End Function
    
    'Archivierungsablauf Debitoren:
    '1.Funktion: CheckDebitorVersionExists -> Belegversionierung, Rückgabewert aktuelle DokumentId=>Me._ELOCurrentVersionDocObjectId
    '2.Funktion: Verschlagworten_Debitor -> Verschlagworten und Verschieben der neuen Version in die Postbox
    '3.Funktion: Ablegen_Debitor (nach Verschlagworten und Verschieben in die Postbox and die aktuelle Stelle
    
    Public Function Ablegen_Debitor(ByVal intType As ELOStruct.AblageortDebitor, ByVal strRegister As String, Optional ByVal strJahr As String = "") As Boolean
        ' Files the current postbox entry. With versioning active and an ID stored by
        ' Verschlagworten_Debitor, the postbox file is attached to that document as a new version
        ' and then deleted locally. Otherwise the entry is moved into a folder path of year,
        ' 'Debitoren', type folder and strRegister. Returns True on success and False after any
        ' error, including a Nothing strJahr, whose Length call raises.
        On Error GoTo err_Renamed
        Dim Result As String = ""
        Log.WriteInLogFile("---[Ablegen_Debitor]---", Log.TypeFunction.FunctionBegin)
        
        ' An empty year defaults to the current year as four digits.
        If strJahr.Length <= 0 Then strJahr = Format(Now, "yyyy")
        Log.WriteInLogFile("Jahr=" & strJahr, Log.TypeFunction.Log)

        ' Maps the type to the same folder names CheckDebitorVersionExists filters on. A type
        ' matching no case leaves Result empty, which gives an empty segment in the path.
        Select Case intType
            Case ELOStruct.AblageortDebitor.ANGEBOT
                Result = "Angebote"
            Case ELOStruct.AblageortDebitor.GUTSCHRIFT
                Result = "Gutschriften"
            Case ELOStruct.AblageortDebitor.LIEFERSCHEIN
                Result = "Lieferscheine"
            Case ELOStruct.AblageortDebitor.RECHNUNG
                Result = "Rechnungen"
            Case ELOStruct.AblageortDebitor.MAHNUNG
                Result = "Mahnungen"
            Case ELOStruct.AblageortDebitor.AUFTRAGSBESTÄTIGUNG
                Result = "Auftragsbestätigungen"
            Case ELOStruct.AblageortDebitor.BLANKETT
                Result = "Blankett"
            Case ELOStruct.AblageortDebitor.MATERIALBEDARFSLISTE
                Result = "Materialbedarfslisten"
            Case ELOStruct.AblageortDebitor.KUNDENDIENSTBERICHT
                Result = "Kundendienstberichte"
            Case ELOStruct.AblageortDebitor.ARBEITSAUFTRÄGE
                Result = "Arbeitsaufträge"
        End Select

        Dim strAblagePfad As String
        ' Example: type GUTSCHRIFT with register 'K' gives Delimiter, year, Delimiter,
        ' 'Debitoren', Delimiter, 'Gutschriften', Delimiter, 'K'. The delimiter comes from the
        ' archive object.
        strAblagePfad = Me.ELOObject.Delimiter & strJahr & Me.ELOObject.Delimiter & "Debitoren" & Me.ELOObject.Delimiter & Result & Me.ELOObject.Delimiter & strRegister
        Log.WriteInLogFile("AblagePfad = " & strAblagePfad, Log.TypeFunction.Log)
        If (_ELOVersionierungAktiv) AndAlso (_ELOCurrentVersionDocObjectId > 0) Then
            ' ActivePostFile gives the path of the current postbox file, and UpdateDocument
            ' receives the stored ID, 1 and that path. The local file and its sidecar are then
            ' deleted, so the postbox no longer holds them. The sidecar name replaces the
            ' extension text in the full path, e.g. 'Beleg.pdf' gives 'Beleg.ESW'.
            Dim strNewVersionDocument As String = Me.ELOObject.ActivePostFile()
            Me.ELOObject.UpdateDocument(_ELOCurrentVersionDocObjectId, 1, strNewVersionDocument)
            If File.Exists(strNewVersionDocument) Then
                Dim strNewVersionDocInfo As New FileInfo(strNewVersionDocument)
                Dim strNewVersionDocESW As String = strNewVersionDocInfo.FullName.Replace(strNewVersionDocInfo.Extension, ".ESW")
                File.Delete(strNewVersionDocument)
                If File.Exists(strNewVersionDocESW) Then
                    File.Delete(strNewVersionDocESW)
                End If
            End If
            ' Resetting to 0 makes the next document be moved normally unless a new version target
            ' is chosen for it.
            _ELOCurrentVersionDocObjectId = 0
        Else
            ' Fallback chain: first move to the register folder. If that fails, build the year
            ' structure with AktStrukturAnlegen and move again. If that fails, move into the
            ' 'sonstige' register of the same folder. Only when that also fails is 9999 raised,
            ' returning False.
            If Not (Me.ELOObject.MoveToArchive(strAblagePfad)) Then
                'Struktur anlegen
                ELOStructObj.AktStrukturAnlegen(strJahr)
                If Not (Me.ELOObject.MoveToArchive(strAblagePfad)) Then
                    strAblagePfad = Me.ELOObject.Delimiter & strJahr & Me.ELOObject.Delimiter & "Debitoren" & Me.ELOObject.Delimiter & Result & Me.ELOObject.Delimiter & "sonstige"
                    If Not (Me.ELOObject.MoveToArchive(strAblagePfad)) Then Err.Raise(9999)
                End If
            End If
        End If

        ' Refreshes the postbox after filing, in both the versioning and the moving branch.
        Me.ELOObject.UpdatePostbox()
        
        ' Errorhandling
        Ablegen_Debitor = True
        
        Exit_Renamed:
        Log.WriteInLogFile("---[Ablegen_Debitor]---", Log.TypeFunction.FunctionEnd)
        Exit Function
        
        err_Renamed: 
        Ablegen_Debitor = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Renamed
        
    End Function
        
    
    'Archivierungsablauf Kreditoren:
    '1.Funktion: CheckKreditorVersionExists -> Belegversionierung, Rückgabewert aktuelle DokumentId=>Me._ELOCurrentVersionDocObjectId
    '2.Funktion: Verschlagworten_Kreditor -> Verschlagworten und Verschieben der neuen Version in die Postbox
    '3.Funktion: Ablegen_Kreditor (nach Verschlagworten und Verschieben in die Postbox and die aktuelle Stelle
    
    Public Function Ablegen_Kreditor(ByVal intType As ELOStruct.AblageortKreditor, ByVal strRegister As String, Optional ByVal strJahr As String = "") As Boolean
        ' Kreditor counterpart of Ablegen_Debitor: same versioning branch and the same fallback
        ' chain. 'Kreditoren' is the second path segment, and there are five type folders.
        On Error GoTo err_Renamed
        Dim Result As String = ""
        Log.WriteInLogFile("---[Ablegen_Kreditor]---", Log.TypeFunction.FunctionBegin)
        
        If strJahr.Length <= 0 Then strJahr = Format(Now, "yyyy")
        Log.WriteInLogFile("Jahr=" & strJahr, Log.TypeFunction.Log)

        ' A type matching none of the five cases leaves Result empty, giving an empty path
        ' segment.
        Select Case intType
            Case ELOStruct.AblageortKreditor.BESTELLUNG
                Result = "Bestellungen"
            Case ELOStruct.AblageortKreditor.RECHNUNG
                Result = "Rechnungen"
            Case ELOStruct.AblageortKreditor.LIEFERSCHEIN
                Result = "Lieferscheine"
            Case ELOStruct.AblageortKreditor.GUTSCHRIFTEN
                Result = "Gutschriften"
            Case ELOStruct.AblageortKreditor.MAHNUNG
                Result = "Mahnungen"
        End Select
        
        Dim strAblagePfad As String
        strAblagePfad = Me.ELOObject.Delimiter & strJahr & Me.ELOObject.Delimiter & "Kreditoren" & Me.ELOObject.Delimiter & Result & Me.ELOObject.Delimiter & strRegister
        Log.WriteInLogFile("AblagePfad = " & strAblagePfad, Log.TypeFunction.Log)
        If (_ELOVersionierungAktiv) AndAlso (_ELOCurrentVersionDocObjectId > 0) Then
            Dim strNewVersionDocument As String = Me.ELOObject.ActivePostFile()
            Me.ELOObject.UpdateDocument(_ELOCurrentVersionDocObjectId, 1, strNewVersionDocument)
            If File.Exists(strNewVersionDocument) Then
                Dim strNewVersionDocInfo As New FileInfo(strNewVersionDocument)
                Dim strNewVersionDocESW As String = strNewVersionDocInfo.FullName.Replace(strNewVersionDocInfo.Extension, ".ESW")
                File.Delete(strNewVersionDocument)
                If File.Exists(strNewVersionDocESW) Then
                    File.Delete(strNewVersionDocESW)
                End If
            End If
            _ELOCurrentVersionDocObjectId = 0
        Else
            If Not (Me.ELOObject.MoveToArchive(strAblagePfad)) Then
                'Struktur anlegen
                ELOStructObj.AktStrukturAnlegen(strJahr)
                If Not (Me.ELOObject.MoveToArchive(strAblagePfad)) Then
                    strAblagePfad = Me.ELOObject.Delimiter & strJahr & Me.ELOObject.Delimiter & "Kreditoren" & Me.ELOObject.Delimiter & Result & Me.ELOObject.Delimiter & "sonstige"
                    If Not (Me.ELOObject.MoveToArchive(strAblagePfad)) Then Err.Raise(9999)
                End If
            End If
        End If
        
        Me.ELOObject.UpdatePostbox()
        
        ' Errorhandling
        Ablegen_Kreditor = True
        
        Exit_Renamed:
        Log.WriteInLogFile("---[Ablegen_Kreditor]---", Log.TypeFunction.FunctionEnd)
        Exit Function
        
        err_Renamed: 
        Ablegen_Kreditor = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Renamed
        
    End Function
    
    ''' <summary>
    ''' Files a letter under Jahr, Schriftverkehr, EvrovanWord, register. There is no versioning
    ''' branch here. Returns False on any error.
    ''' </summary>
    Public Function Ablegen_EvrovanWord(ByVal strRegister As String, Optional ByVal strJahr As String = "") As Boolean
        On Error GoTo err_Renamed
        Log.WriteInLogFile("---[Ablegen_EvrovanWord]---", Log.TypeFunction.FunctionBegin)
        
        ' An empty year defaults to the current year. A Nothing year raises and returns False.
        If strJahr.Length <= 0 Then strJahr = Format(Now, "yyyy")
        Log.WriteInLogFile("Jahr=" & strJahr, Log.TypeFunction.Log)
        
        Dim Result As String = "EvrovanWord"
        
        Dim strAblagePfad As String
        strAblagePfad = Me.ELOObject.Delimiter & strJahr & Me.ELOObject.Delimiter & "Schriftverkehr" & Me.ELOObject.Delimiter & Result & Me.ELOObject.Delimiter & strRegister
        Log.WriteInLogFile("AblagePfad = " & strAblagePfad, Log.TypeFunction.Log)
        ' Same three-step fallback as the Debitor and Kreditor filing: move, create the year
        ' structure and retry, then use register 'sonstige'.
        If Not Me.ELOObject.MoveToArchive(strAblagePfad) Then
            
            'Struktur anlegen
            ELOStructObj.AktStrukturAnlegen(strJahr)
            If Not Me.ELOObject.MoveToArchive(strAblagePfad) Then
                strAblagePfad = Me.ELOObject.Delimiter & strJahr & Me.ELOObject.Delimiter & "Schriftverkehr" & Me.ELOObject.Delimiter & Result & Me.ELOObject.Delimiter & "sonstige"
                If Not Me.ELOObject.MoveToArchive(strAblagePfad) Then Err.Raise(9999)
            End If
            
        End If
        

        Me.ELOObject.UpdatePostbox()

        ' Errorhandling
        Ablegen_EvrovanWord = True

        Exit_Renamed:
        Log.WriteInLogFile("---[Ablegen_EvrovanWord]---", Log.TypeFunction.FunctionEnd)
        Exit Function

        err_Renamed: 
        Ablegen_EvrovanWord = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Renamed

    End Function

    ''' <summary>
    ''' Derives the register letter and document name for a customer from the name source chosen in
    ''' the settings. Example: name 'Kunde' with Nummer '1234' gives DocumentName 'Kunde.1234' and
    ''' Register 'K'. An empty or Nothing name, or a setting matching no case, gives 'unbekannt' and
    ''' 'sonstige', the same register the filing methods fall back to.
    ''' </summary>
    Public Function GetRigisterZuKunde(ByVal Nummer As String, ByVal Name1 As String, ByVal Name2 As String, ByVal Suchname As String) As ELOKundenRegisterType
        
        Dim strGetNameZuKunde As String = ""
        
        GetRigisterZuKunde = New ELOKundenRegisterType
        
        Select Case Me.ELOVorgaben.Register
            Case ELO.RegisterAblage.Name1
                strGetNameZuKunde = Name1
            Case ELO.RegisterAblage.Name2
                strGetNameZuKunde = Name2
            Case ELO.RegisterAblage.SuchName
                strGetNameZuKunde = Suchname
        End Select
        
        If Len(strGetNameZuKunde) <= 0 Then
            
            GetRigisterZuKunde.DocumentName = "unbekannt"
            GetRigisterZuKunde.Register = "sonstige"
            
        Else        
            
            GetRigisterZuKunde.DocumentName = strGetNameZuKunde & "." & Nummer
            ' Only the register uses the trimmed name; the document name keeps leading spaces. So
            ' ' Kunde' gives register 'K' but name ' Kunde.1234'.
            GetRigisterZuKunde.Register = Left(Trim(strGetNameZuKunde), 1)
            
        End If
    End Function
    
    ''' <summary>
    ''' Searches the project folder mask for a project number and, on a hit, selects the first hit
    ''' in the client and shows its window in normal state. The mask name and the attribute index
    ''' come from settings, with defaults 'ProjektFolderMask' and 0. Returns True only when the
    ''' first hit could be selected. Every other outcome shows a message or logs an error and
    ''' returns False.
    ''' </summary>
    Public Function Suchen_ProjektOrdner(ByVal ProjektNr As String) As Boolean
        
        On Error GoTo err_Renamed
        Log.WriteInLogFile("---[Suchen_ProjektOrdner]---", Log.TypeFunction.FunctionBegin)
        
        'Maske aufrufen
        Dim intMaskenID As Integer = _ELOObject.LookupMaskName(VorgabeStr.GetVorgabewert( "ELO_ProjektOrdnerSuchMaske", "ProjektFolderMask"))
        If intMaskenID < 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.Log)
            Err.Raise(9999)
        End If
        
        ' Prepares the search values and sets only the configured project number field.
        _ELOObject.PrepareObjectEx(0, 0, intMaskenID, False)
        _ELOObject.SetObjAttrib(VorgabeInt.GetVorgabewert( "ELO_ProjektOrdnerPNrIndex", 0), ProjektNr)
        Log.WriteInLogFile("ProjektNr:" & ProjektNr, Log.TypeFunction.Log)
        
        'Recherche
        Dim iSearchResultCount As Integer = _ELOObject.DoInvisibleSearch
        If iSearchResultCount > 0 Then
            'Treffer
            'Objektid des ersten Suchtreffers bestimmen
            Dim iEntryID As Integer = _ELOObject.GetEntryId(268435456)
            'Kontrolle ob die Maske abgelegt wurde
            If iEntryID > 0 Then
                'GotoId() returnt 1 wenn er das Objekt zum Ersten-Suchtreffer gefunden und ausgewählt hat: 
                If _ELOObject.GotoId(iEntryID) > 0 Then
                    _ELOObject.BringToFront()
                    _ELOObject.EloWindow(ELO.WindowState.NORMAL)
                    Suchen_ProjektOrdner = True
                Else
                    MsgBox("Der Eintrag wurde im Archiv nicht gefunden!", MsgBoxStyle.Information, "Information")
                    Suchen_ProjektOrdner = False
                End If
            Else
                MsgBox("Es wurde kein Eintrag in der Suche gefunden!", MsgBoxStyle.Information, "Information")
                Suchen_ProjektOrdner = False
            End If
            
        Else
            'Keine Treffer
            MsgBox("Es wurde kein Projekt gefunden das Ihren Suchkriterien entspricht!", MsgBoxStyle.Information, "Information")
            Suchen_ProjektOrdner = False
        End If
        
        Exit_Renamed:
        Log.WriteInLogFile("---[Suchen_ProjektOrdner]---", Log.TypeFunction.FunctionEnd)
        Exit Function
        
        err_Renamed: 
        Suchen_ProjektOrdner = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Renamed
        
    End Function
    
    ''' <summary>
    ''' Replaces an old value with a new one for the given field on every document of the Kreditor,
    ''' Debitor and EvrovanWord masks, in that order. Under On Error Resume Next a failing call is
    ''' skipped and the next statement runs, and the function ends with True.
    ''' </summary>
    Public Function Feldinhalt_Aendern(ByVal intFeldName As FeldName _
                                       , ByVal strWertAlt As String _
                                       , ByVal strWertNeu As String _
                                      ) As Boolean
        
        ' Under Resume Next the Err.Raise(9999) calls for a missing mask only set Err, and the
        ' block then continues with mask ID 0.
        On Error Resume Next
        
        Dim intMaskenID As Integer
        Dim iAnzahlTreffer As Integer
        Dim objID As Integer
        Dim mAktStatusFeldID As Integer = 0
        Log.WriteInLogFile("---[Feldinhalt_Aendern]---", Log.TypeFunction.FunctionBegin)
        Log.WriteInLogFile("FeldName=" & intFeldName, Log.TypeFunction.Log)
        Log.WriteInLogFile("WertAlt=" & strWertAlt, Log.TypeFunction.Log)
        Log.WriteInLogFile("WertNeu=" & strWertNeu, Log.TypeFunction.Log)
        
        ' Set only when the field exists on the current mask, so a mask without that field is
        ' neither searched nor changed.
        Dim blnWechselNummer As Boolean
        
        Log.WriteInLogFile("alle Kreditorenbelege durchsuchen", Log.TypeFunction.Log)
        'Maske aufrufen
        intMaskenID = _ELOObject.LookupMaskName("Kreditor")
        blnWechselNummer = False
        
        'Maske ist universell, daher ist es nicht zu vermeiden das zuerst der Name in ein Statusfeld geschrieben wird
        If intMaskenID = 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.Log)
            Err.Raise(9999)
        End If
        
        'StatusFeldID der Maske ermitteln
        mAktStatusFeldID = 0
        ' Kreditor number fields take indexes 0 to 7, so the status scan starts at 8.
        If _ELOStatusFlagAktiv Then
            If _ELOObject.ReadObjMask(intMaskenID) Then
                Dim strAttributKey As String
                For j As Integer = 8 To 40
                    strAttributKey = _ELOObject.GetObjAttribKey(j)
                    If Not (strAttributKey Is Nothing) Then
                        If strAttributKey = _ELOStatusFlagNameKreditor Then
                            mAktStatusFeldID = j
                            Exit For
                        End If
                    End If
                Next
            End If
        End If
        
        ' Builds the Kreditor search with the old value in the field for intFeldName. Kreditor
        ' indexes are 0 PNr, 1 KdNr, 2 KdRefNr, 3 BestNr, 4 RechNr, 5 BelNr, 6 LsNr and 7 GsNr.
        ' FeldName values are not indexes: FeldName.RechNr is 12, but its Kreditor index is 4.
        _ELOObject.PrepareObjectEx(0, 0, intMaskenID, False)
        If intFeldName = FeldName.KzBez Then
            _ELOObject.ObjShort = strWertAlt
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.Bez Then
            _ELOObject.ObjMemo = strWertAlt
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.PNr Then
            _ELOObject.SetObjAttrib(0, strWertAlt)
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.KdNr Then
            _ELOObject.SetObjAttrib(1, strWertAlt)
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.KdRefNr Then
            _ELOObject.SetObjAttrib(2, strWertAlt)
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.BestNr Then
            _ELOObject.SetObjAttrib(3, strWertAlt)
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.RechNr Then
            _ELOObject.SetObjAttrib(4, strWertAlt)
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.BelNr Then
            _ELOObject.SetObjAttrib(5, strWertAlt)
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.LsNr Then
            _ELOObject.SetObjAttrib(6, strWertAlt)
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.GsNr Then
            _ELOObject.SetObjAttrib(7, strWertAlt)
            blnWechselNummer = True
        End If
        'StatusFeldID der Maske ermitteln
        If mAktStatusFeldID > 0 Then _ELOObject.SetObjAttrib(mAktStatusFeldID, "")
        
        ' DoSearchEx with an empty string and True returns the hit count, and the results view is
        ' then selected. Hits are read here by plain index ii, unlike the offset used in the
        ' version searches.
        If blnWechselNummer Then
            
            'Recherche
            iAnzahlTreffer = _ELOObject.DoSearchEx("", True)
            If iAnzahlTreffer > 0 Then
                'Treffer
                _ELOObject.SelectView(ELOObject.View.Recherche)
                
                For ii As Integer = 0 To iAnzahlTreffer - 1
                    Log.WriteInLogFile("----neue ObjektID----", Log.TypeFunction.Log)
                    objID = _ELOObject.GetEntryId(ii)
                    ' Each hit is loaded with PrepareObjectEx(objID, 254, ...) and receives the
                    ' new value. Its status field, if found, is set to 'Bearbeitet_Nummer', and
                    ' UpdateObject saves it.
                    _ELOObject.PrepareObjectEx(objID, 254, intMaskenID, False)
                    If intFeldName = FeldName.KzBez Then
                        _ELOObject.ObjShort = strWertNeu
                    End If
                    If intFeldName = FeldName.Bez Then
                        _ELOObject.ObjMemo = strWertNeu
                    End If
                    If intFeldName = FeldName.PNr Then
                        _ELOObject.SetObjAttrib(0, strWertNeu)
                    End If
                    ' A new customer number is also patched into the short name wherever the old
                    ' one follows a dot or a comma and space. Example: old '1234', new '5678'
                    ' turns 'Kunde.1234' into 'Kunde.5678' and 'Rechnung, 1234' into 'Rechnung,
                    ' 5678'.
                    If intFeldName = FeldName.KdNr Then
                        _ELOObject.ObjShort = Replace(_ELOObject.ObjShort, "." & strWertAlt, "." & strWertNeu)
                        _ELOObject.ObjShort = Replace(_ELOObject.ObjShort, ", " & strWertAlt, ", " & strWertNeu)
                        _ELOObject.SetObjAttrib(1, strWertNeu)
                    End If
                    If intFeldName = FeldName.KdRefNr Then
                        _ELOObject.SetObjAttrib(2, strWertNeu)
                    End If
                    If intFeldName = FeldName.BestNr Then
                        _ELOObject.SetObjAttrib(3, strWertNeu)
                    End If
                    If intFeldName = FeldName.RechNr Then
                        _ELOObject.SetObjAttrib(4, strWertNeu)
                    End If
                    If intFeldName = FeldName.BelNr Then
                        _ELOObject.SetObjAttrib(5, strWertNeu)
                    End If
                    If intFeldName = FeldName.LsNr Then
                        _ELOObject.SetObjAttrib(6, strWertNeu)
                    End If
                    If intFeldName = FeldName.GsNr Then
                        _ELOObject.SetObjAttrib(7, strWertNeu)
                    End If
                    If mAktStatusFeldID > 0 Then _ELOObject.SetObjAttrib(mAktStatusFeldID, BEARBEITET_STATUS_NUMMER)
                    _ELOObject.UpdateObject()
                Next
            End If
        End If
        
        Log.WriteInLogFile("alle Debitorenbelege durchsuchen", Log.TypeFunction.Log)
        'Maske aufrufen
        intMaskenID = _ELOObject.LookupMaskName("Debitor")
        blnWechselNummer = False
        
        'Maske ist universell, daher ist es nicht zu vermeiden das zuerst der Name in ein Statusfeld geschrieben wird
        If intMaskenID = 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.Log)
            Err.Raise(9999)
        End If
        
        'StatusFeldID der Maske ermitteln
        mAktStatusFeldID = 0
        ' Debitor number fields take indexes 0 to 10, so the status scan starts at 11.
        If _ELOStatusFlagAktiv Then
            If _ELOObject.ReadObjMask(intMaskenID) Then
                Dim strAttributKey As String
                For j As Integer = 11 To 40
                    strAttributKey = _ELOObject.GetObjAttribKey(j)
                    If Not (strAttributKey Is Nothing) Then
                        If strAttributKey = _ELOStatusFlagNameDebitor Then
                            mAktStatusFeldID = j
                            Exit For
                        End If
                    End If
                Next
            End If
        End If
        
        ' Debitor indexes differ from Kreditor ones for shared fields: GsNr 6, LsNr 7 and RechNr
        ' 10 here, against 7, 6 and 4 there. AngNr, ABNr, BlNr, MahnNr and MBLNr exist only here,
        ' while BestNr and BelNr leave this mask unchanged.
        _ELOObject.PrepareObjectEx(0, 0, intMaskenID, False)
        If intFeldName = FeldName.KzBez Then
            _ELOObject.ObjShort = strWertAlt
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.Bez Then
            _ELOObject.ObjMemo = strWertAlt
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.PNr Then
            _ELOObject.SetObjAttrib(0, strWertAlt)
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.KdNr Then
            _ELOObject.SetObjAttrib(1, strWertAlt)
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.KdRefNr Then
            _ELOObject.SetObjAttrib(2, strWertAlt)
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.AngNr Then
            _ELOObject.SetObjAttrib(3, strWertAlt)
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.ABNr Then
            _ELOObject.SetObjAttrib(4, strWertAlt)
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.BlNr Then
            _ELOObject.SetObjAttrib(5, strWertAlt)
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.GsNr Then
            _ELOObject.SetObjAttrib(6, strWertAlt)
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.LsNr Then
            _ELOObject.SetObjAttrib(7, strWertAlt)
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.MahnNr Then
            _ELOObject.SetObjAttrib(8, strWertAlt)
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.MBLNr Then
            _ELOObject.SetObjAttrib(9, strWertAlt)
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.RechNr Then
            _ELOObject.SetObjAttrib(10, strWertAlt)
            blnWechselNummer = True
        End If
        'StatusFeldID der Maske ermitteln
        If mAktStatusFeldID > 0 Then _ELOObject.SetObjAttrib(mAktStatusFeldID, "")
        
        If blnWechselNummer Then
            'Recherche
            iAnzahlTreffer = _ELOObject.DoSearchEx("", True)
            If iAnzahlTreffer > 0 Then
                'Treffer
                _ELOObject.SelectView(ELOObject.View.Recherche)
                
                For ii As Integer = 0 To iAnzahlTreffer - 1
                    Log.WriteInLogFile("----neue ObjektID----", Log.TypeFunction.Log)
                    objID = _ELOObject.GetEntryId(ii)
                    ' Same update step as for Kreditor: load the hit, write the new value, mark
                    ' the status field and save.
                    _ELOObject.PrepareObjectEx(objID, 254, intMaskenID, False)
                    
                    If intFeldName = FeldName.KzBez Then
                        _ELOObject.ObjShort = strWertNeu
                    End If
                    If intFeldName = FeldName.Bez Then
                        _ELOObject.ObjMemo = strWertNeu
                    End If
                    If intFeldName = FeldName.PNr Then
                        _ELOObject.SetObjAttrib(0, strWertNeu)
                    End If
                    If intFeldName = FeldName.KdNr Then
                        _ELOObject.ObjShort = Replace(_ELOObject.ObjShort, "." & strWertAlt, "." & strWertNeu)
                        _ELOObject.ObjShort = Replace(_ELOObject.ObjShort, ", " & strWertAlt, ", " & strWertNeu)
                        _ELOObject.SetObjAttrib(1, strWertNeu)
                    End If
                    If intFeldName = FeldName.KdRefNr Then
                        _ELOObject.SetObjAttrib(2, strWertNeu)
                    End If
                    If intFeldName = FeldName.AngNr Then
                        _ELOObject.SetObjAttrib(3, strWertNeu)
                    End If
                    If intFeldName = FeldName.ABNr Then
                        _ELOObject.SetObjAttrib(4, strWertNeu)
                    End If
                    If intFeldName = FeldName.BlNr Then
                        _ELOObject.SetObjAttrib(5, strWertNeu)
                    End If
                    If intFeldName = FeldName.GsNr Then
                        _ELOObject.SetObjAttrib(6, strWertNeu)
                    End If
                    If intFeldName = FeldName.LsNr Then
                        _ELOObject.SetObjAttrib(7, strWertNeu)
                    End If
                    If intFeldName = FeldName.MahnNr Then
                        _ELOObject.SetObjAttrib(8, strWertNeu)
                    End If
                    If intFeldName = FeldName.MBLNr Then
                        _ELOObject.SetObjAttrib(9, strWertNeu)
                    End If
                    If intFeldName = FeldName.RechNr Then
                        _ELOObject.SetObjAttrib(10, strWertNeu)
                    End If
                    If mAktStatusFeldID > 0 Then _ELOObject.SetObjAttrib(mAktStatusFeldID, BEARBEITET_STATUS_NUMMER)
                    _ELOObject.UpdateObject()
                Next
            End If
        End If
        
        Log.WriteInLogFile("alle EvrovanWordBelege durchsuchen", Log.TypeFunction.Log)
        'Maske aufrufen
        intMaskenID = _ELOObject.LookupMaskName("EvrovanWord")
        blnWechselNummer = False
        
        'Maske ist universell, daher ist es nicht zu vermeiden das zuerst der Name in ein Statusfeld geschrieben wird
        If intMaskenID = 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.Log)
            Err.Raise(9999)
        End If
        
        'StatusFeldID der Maske ermitteln
        mAktStatusFeldID = 0
        If _ELOStatusFlagAktiv Then
            If _ELOObject.ReadObjMask(intMaskenID) Then
                Dim strAttributKey As String
                ' Search from 4 upward, above the EvrovanWord fields 0 to 3.
                For j As Integer = 4 To 40
                    strAttributKey = _ELOObject.GetObjAttribKey(j)
                    If Not (strAttributKey Is Nothing) Then
                        If strAttributKey = _ELOStatusFlagNameEvrovanWord Then
                            mAktStatusFeldID = j
                            Exit For
                        End If
                    End If
                Next
            End If
        End If
        
        ' Only KzBez, Bez, KdNr at index 1 and PNr at index 2 apply on this mask; any other
        ' FeldName leaves EvrovanWord documents unchanged.
        _ELOObject.PrepareObjectEx(0, 0, intMaskenID, False)
        If intFeldName = FeldName.KzBez Then
            _ELOObject.ObjShort = strWertAlt
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.Bez Then
            _ELOObject.ObjMemo = strWertAlt
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.KdNr Then
            _ELOObject.SetObjAttrib(1, strWertAlt)
            blnWechselNummer = True
        End If
        If intFeldName = FeldName.PNr Then
            _ELOObject.SetObjAttrib(2, strWertAlt)
            blnWechselNummer = True
        End If
        
        If blnWechselNummer Then
            'Recherche
            iAnzahlTreffer = _ELOObject.DoSearchEx("", True)
            If iAnzahlTreffer > 0 Then
                'Treffer
                _ELOObject.SelectView(ELOObject.View.Recherche)
                
                For ii As Integer = 0 To iAnzahlTreffer - 1
                    Log.WriteInLogFile("----neue ObjektID----", Log.TypeFunction.Log)
                    objID = _ELOObject.GetEntryId(ii)
                    _ELOObject.PrepareObjectEx(objID, 254, intMaskenID, False)
                    
                    If intFeldName = FeldName.KzBez Then
                        _ELOObject.ObjShort = strWertNeu
                    End If
                    If intFeldName = FeldName.Bez Then
                        _ELOObject.ObjMemo = strWertNeu
                    End If
                    If intFeldName = FeldName.PNr Then
                        _ELOObject.SetObjAttrib(2, strWertNeu)
                    End If
                    ' For a customer number change, the old number is also replaced after a dot in
                    ' the short name, the memo and attribute 0. Attribute 0 is read directly
                    ' through ELOApplication.GetObjAttrib. Example: attribute 0 'Kunde.1234'
                    ' becomes 'Kunde.5678'.
                    If intFeldName = FeldName.KdNr Then
                        _ELOObject.ObjShort = Replace(_ELOObject.ObjShort, "." & strWertAlt, "." & strWertNeu)
                        _ELOObject.ObjShort = Replace(_ELOObject.ObjShort, ", " & strWertAlt, ", " & strWertNeu)
                        _ELOObject.ObjMemo = Replace(_ELOObject.ObjMemo, "." & strWertAlt, "." & strWertNeu)
                        _ELOObject.SetObjAttrib(0, Replace(CStr(_ELOObject.ELOApplication.GetObjAttrib(0)), "." & strWertAlt, "." & strWertNeu))
                        _ELOObject.SetObjAttrib(1, strWertNeu)
                    End If
                    If mAktStatusFeldID > 0 Then _ELOObject.SetObjAttrib(mAktStatusFeldID, BEARBEITET_STATUS_NUMMER)
                    _ELOObject.UpdateObject()
                Next
            End If
        End If
        
        ' Reached after all three masks, whatever the individual calls returned.
        Feldinhalt_Aendern = True
        
        Exit_Renamed:
        Log.WriteInLogFile("---[Feldinhalt_Aendern]---", Log.TypeFunction.FunctionEnd)
        Exit Function
        
        Feldinhalt_Aendern = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Renamed
        
    End Function
    
    ''' <summary>
    ''' Renames every document of an address number on the Kreditor, Debitor and EvrovanWord masks,
    ''' in that order. Each mask is searched with AdrNr in index 1. Each hit gets the short name
    ''' AdrName, a dot and AdrNr, e.g. 'Kunde.42' for name 'Kunde' and number 42, plus the status
    ''' value 'Bearbeitet_Name' where a status field exists. Runs under On Error Resume Next and
    ''' ends with True.
    ''' </summary>
    Public Function FeldAdressName_Aendern(ByVal AdrNr As Integer, ByVal AdrName As String) As Boolean
        
        On Error Resume Next

        Dim intMaskenID As Integer
        Dim iAnzahlTreffer As Integer
        Dim objID As Integer
        Dim mAktStatusFeldID As Integer = 0
        Log.WriteInLogFile("---[FeldAdressName_Aendern]---", Log.TypeFunction.FunctionBegin)
        Log.WriteInLogFile("AdrNr=" & AdrNr, Log.TypeFunction.Log)
        Log.WriteInLogFile("AdrName=" & AdrName, Log.TypeFunction.Log)
        
        Dim blnWechselName As Boolean
        
        Log.WriteInLogFile("alle Kreditorenbelege durchsuchen", Log.TypeFunction.Log)
        'Maske aufrufen
        intMaskenID = _ELOObject.LookupMaskName("Kreditor")
        blnWechselName = False
        
        'Maske ist universell, daher ist es nicht zu vermeiden das zuerst der Name in ein Statusfeld geschrieben wird
        If intMaskenID = 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.Log)
            Err.Raise(9999)
        End If
        
        'StatusFeldID der Maske ermitteln
        mAktStatusFeldID = 0
        If _ELOStatusFlagAktiv Then
            If _ELOObject.ReadObjMask(intMaskenID) Then
                Dim strAttributKey As String
                For j As Integer = 8 To 40
                    strAttributKey = _ELOObject.GetObjAttribKey(j)
                    If Not (strAttributKey Is Nothing) Then
                        If strAttributKey = _ELOStatusFlagNameKreditor Then
                            mAktStatusFeldID = j
                            Exit For
                        End If
                    End If
                Next
            End If
        End If
        
        _ELOObject.PrepareObjectEx(0, 0, intMaskenID, False)
        
        ' The search runs only when SetObjAttrib reports that the number was written into index 1.
        If _ELOObject.SetObjAttrib(1, CStr(AdrNr)) Then
            blnWechselName = True
        End If
        'StatusFeldID der Maske ermitteln
        If mAktStatusFeldID > 0 Then _ELOObject.SetObjAttrib(mAktStatusFeldID, "")
        
        If blnWechselName Then
            'Recherche
            iAnzahlTreffer = _ELOObject.DoSearchEx("", True)
            If iAnzahlTreffer > 0 Then
                'Treffer
                _ELOObject.SelectView(ELOObject.View.Recherche)
                
                For ii As Integer = 0 To iAnzahlTreffer - 1
                    Log.WriteInLogFile("----neue ObjektID----", Log.TypeFunction.Log)
                    objID = _ELOObject.GetEntryId(ii)
                    _ELOObject.PrepareObjectEx(objID, 254, intMaskenID, False)
                    ' The short name is replaced outright; the memo and the other fields are kept.
                    _ELOObject.ObjShort = AdrName & "." & AdrNr
                    'StatusFeldID der Maske ermitteln
                    If mAktStatusFeldID > 0 Then _ELOObject.SetObjAttrib(mAktStatusFeldID, BEARBEITET_STATUS_NAME)
                    _ELOObject.UpdateObject()
                Next
            End If
        End If
        
        Log.WriteInLogFile("alle Debitorenbelege durchsuchen", Log.TypeFunction.Log)
        'Maske aufrufen
        intMaskenID = _ELOObject.LookupMaskName("Debitor")
        blnWechselName = False
        
        'Maske ist universell, daher ist es nicht zu vermeiden das zuerst der Name in ein Statusfeld geschrieben wird
        If intMaskenID = 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.Log)
            Err.Raise(9999)
        End If
        
        'StatusFeldID der Maske ermitteln
        mAktStatusFeldID = 0
        If _ELOStatusFlagAktiv Then
            If _ELOObject.ReadObjMask(intMaskenID) Then
                Dim strAttributKey As String
                For j As Integer = 11 To 40
                    strAttributKey = _ELOObject.GetObjAttribKey(j)
                    If Not (strAttributKey Is Nothing) Then
                        If strAttributKey = _ELOStatusFlagNameDebitor Then
                            mAktStatusFeldID = j
                            Exit For
                        End If
                    End If
                Next
            End If
        End If
        
        _ELOObject.PrepareObjectEx(0, 0, intMaskenID, False)
        'Recherche
        
        If _ELOObject.SetObjAttrib(1, CStr(AdrNr)) Then
            blnWechselName = True
        End If
        'StatusFeldID der Maske ermitteln
        If mAktStatusFeldID > 0 Then _ELOObject.SetObjAttrib(mAktStatusFeldID, "")
        
        If blnWechselName Then
            iAnzahlTreffer = _ELOObject.DoSearchEx("", True)
            If iAnzahlTreffer > 0 Then
                'Treffer
                _ELOObject.SelectView(ELOObject.View.Recherche)
                
                For ii As Integer = 0 To iAnzahlTreffer - 1
                    Log.WriteInLogFile("----neue ObjektID----", Log.TypeFunction.Log)
                    objID = _ELOObject.GetEntryId(ii)
                    _ELOObject.PrepareObjectEx(objID, 254, intMaskenID, False)
                    _ELOObject.ObjShort = AdrName & "." & AdrNr
                    'StatusFeldID der Maske ermitteln
                    If mAktStatusFeldID > 0 Then _ELOObject.SetObjAttrib(mAktStatusFeldID, BEARBEITET_STATUS_NAME)
                    _ELOObject.UpdateObject()
                Next
            End If
        End If
        
        Log.WriteInLogFile("alle EvrovanWordBelege durchsuchen", Log.TypeFunction.Log)
        'Maske aufrufen
        intMaskenID = _ELOObject.LookupMaskName("EvrovanWord")
        blnWechselName = False
        
        'Maske ist universell, daher ist es nicht zu vermeiden das zuerst der Name in ein Statusfeld geschrieben wird
        If intMaskenID = 0 Then
            Log.WriteInLogFile("Ablagemaske wurde nicht gefunden", Log.TypeFunction.Log)
            Err.Raise(9999)
        End If
        
        'StatusFeldID der Maske ermitteln
        mAktStatusFeldID = 0
        If _ELOStatusFlagAktiv Then
            If _ELOObject.ReadObjMask(intMaskenID) Then
                Dim strAttributKey As String
                ' Search from 4 upward, above the EvrovanWord fields.
                For j As Integer = 4 To 40
                    strAttributKey = _ELOObject.GetObjAttribKey(j)
                    If Not (strAttributKey Is Nothing) Then
                        If strAttributKey = _ELOStatusFlagNameEvrovanWord Then
                            mAktStatusFeldID = j
                            Exit For
                        End If
                    End If
                Next
            End If
        End If
        
        _ELOObject.PrepareObjectEx(0, 0, intMaskenID, False)
        
        If _ELOObject.SetObjAttrib(1, CStr(AdrNr)) Then
            blnWechselName = True
        End If
        
        'Recherche
        If blnWechselName Then
            iAnzahlTreffer = _ELOObject.DoSearchEx("", True)
            If iAnzahlTreffer > 0 Then
                'Treffer
                _ELOObject.SelectView(ELOObject.View.Recherche)
                
                For ii As Integer = 0 To iAnzahlTreffer - 1
                    Log.WriteInLogFile("----neue ObjektID----", Log.TypeFunction.Log)
                    objID = _ELOObject.GetEntryId(ii)
                    _ELOObject.PrepareObjectEx(objID, 254, intMaskenID, False)
                    ' EvrovanWord letters whose short name starts with 'Brief', in any case, keep
                    ' that prefix. For example, 'Brief an X' becomes 'Brief Kunde.42' and the memo
                    ' becomes 'Kunde.42'. Other hits get the plain name, and attribute 0 is set to
                    ' 'Kunde.42' in both cases.
                    If _ELOObject.ObjShort IsNot Nothing AndAlso Left(_ELOObject.ObjShort, 5).ToUpper = "BRIEF" Then
                        _ELOObject.ObjShort = "Brief " & AdrName & "." & AdrNr
                        _ELOObject.ObjMemo = AdrName & "." & AdrNr
                    Else
                        _ELOObject.ObjShort = AdrName & "." & AdrNr
                    End If
                    _ELOObject.SetObjAttrib(0, AdrName & "." & AdrNr)
                    'StatusFeldID der Maske ermitteln
                    If mAktStatusFeldID > 0 Then _ELOObject.SetObjAttrib(mAktStatusFeldID, BEARBEITET_STATUS_NAME)
                    _ELOObject.UpdateObject()
                Next
            End If
        End If
        
        ' Reached after all three masks whatever the searches found, because errors do not leave
        ' the method.
        FeldAdressName_Aendern = True
        
        Exit_Renamed:
        Log.WriteInLogFile("---[FeldAdressName_Aendern]---", Log.TypeFunction.FunctionEnd)
        Exit Function
        
        FeldAdressName_Aendern = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume Exit_Renamed
        
    End Function
    
    
#End Region
    
#Region "Enums"
    ''' <summary>
    ''' OFFICE is 0 and PROFESSIONAL is 1, matching the '(0=Office/1=Professional)' text in the
    ''' Archvierung_Starten log.
    ''' </summary>
    Public Enum Version
        OFFICE
        PROFESSIONAL
    End Enum
    
    ''' <summary>
    ''' MAXIMIZE 0, MINIMIZE 1, NORMAL 2, as spelled out in the Archvierung_Starten log line. Passed
    ''' on to EloWindow.
    ''' </summary>
    Public Enum WindowState
        MAXIMIZE
        MINIMIZE
        NORMAL
    End Enum
    
    ''' <summary>
    ''' Selects the field for Feldinhalt_Aendern. The values 0 to 14 are not attribute indexes: each
    ''' mask maps them to its own index there. A name with no field on a mask leaves that mask
    ''' unchanged.
    ''' </summary>
    Public Enum FeldName
        PNr = 0
        KzBez
        Bez
        KdNr
        KdRefNr
        AngNr
        ABNr
        BlNr
        GsNr
        LsNr
        MahnNr
        MBLNr
        RechNr
        BestNr
        BelNr
    End Enum
    
    ''' <summary>
    ''' Chooses which customer name GetRigisterZuKunde reads, compared with ELOVorgaben.Register.
    ''' </summary>
    Public Enum RegisterAblage
        Name1
        Name2
        SuchName
    End Enum
    
    ''' <summary>
    ''' Explicit values 1 and 2 with no zero member, so a default-initialised value matches neither.
    ''' </summary>
    Public Enum ScanOption
        Stapelscannen = 1
        Einzelseiten = 2
    End Enum

#End Region

#Region ""
    ''' <summary>
    ''' Result type of GetRigisterZuKunde; both properties start as empty strings.
    ''' </summary>
    Public Class ELOKundenRegisterType
        Public Property Register() As String = ""
        Public Property DocumentName() As String = ""
    End Class
#End Region


    
    Private _ELOVorgaben As ELOVorgaben
    
    ''' <summary>
    ''' Session object read directly by IsPostboxLeer, the version checks and the field-change
    ''' methods. Starten replaces it, and the ELOObject property creates it on first read.
    ''' </summary>
    Private _ELOObject As ELOObject
    Public Property ELOVorgaben() As ELOVorgaben
        Get
            Return _ELOVorgaben
        End Get
        Set(ByVal value As ELOVorgaben)
            _ELOVorgaben = value
        End Set
    End Property
    
    ''' <summary>
    ''' Creates an object on first read, so code using this property never sees Nothing. Code
    ''' reading _ELOObject directly does see Nothing until Starten or this getter has run.
    ''' </summary>
    Public Property ELOObject() As ELOObject
        Get
            If _ELOObject Is Nothing Then
                _ELOObject = New ELOObject
            End If
            Return _ELOObject
        End Get
        Set(ByVal value As ELOObject)
            _ELOObject = value
        End Set
    End Property
    
    ''' <summary>
    ''' Created in the constructor and used for NeueDLLVersion and AktStrukturAnlegen.
    ''' </summary>
    Private _ELOStruct As ELOStruct
    
    Public Property ELOStructObj() As ELOStruct
        Get
            Return _ELOStruct
        End Get
        Set(ByVal value As ELOStruct)
            _ELOStruct = value
        End Set
    End Property

    ''' <summary>
    ''' Set by Starten from the settings or by Archvierung_Starten from its parameter, whichever ran
    ''' last.
    ''' </summary>
    Private _ELOVersionierungAktiv As Boolean = False
    Public ReadOnly Property ELOVersionierungAktiv() As Boolean
        Get
            Return _ELOVersionierungAktiv
        End Get
    End Property

    ''' <summary>
    ''' Object ID chosen in a version check. The Debitor and Kreditor tagging methods write it; the
    ''' matching filing methods read it and reset it to 0. Calls must therefore pair up per
    ''' document: one tagging call followed by its filing call.
    ''' </summary>
    Private _ELOCurrentVersionDocObjectId As Integer = 0
    
    ''' <summary>
    ''' Copied from the settings in Starten. The three names are the key names searched for when
    ''' locating each mask's status field.
    ''' </summary>
    Private _ELOStatusFlagAktiv As Boolean
    Private _ELOStatusFlagNameDebitor As String
    Private _ELOStatusFlagNameKreditor As String
    Private _ELOStatusFlagNameEvrovanWord As String

    ''' <summary>
    ''' Status values written to the status field by Feldinhalt_Aendern and FeldAdressName_Aendern,
    ''' respectively, on each changed document.
    ''' </summary>
    Private Const BEARBEITET_STATUS_NUMMER As String = "Bearbeitet_Nummer"
    Private Const BEARBEITET_STATUS_NAME As String = "Bearbeitet_Name"

    ' ELO-Archivierung Starten
    'Rückgabe:
    'True = Archivierung gestartet, sonst False
    Public Function Archvierung_Starten(ByVal intTypeWindow As WindowState, ByRef strLetzteVersion As String, Optional ByVal blnNewLogin As Boolean = False, Optional ByVal blnELOVersionierungAktiv As Boolean = False) As Object
        ' Alternative start that logs in through a new local ELOObject, which is stored neither in
        ' _ELOObject nor through the ELOObject property. It compares the running assembly's file
        ' version with strLetzteVersion. That ByRef parameter is set to the current version on
        ' success, so the caller can persist it. Returns a boxed True or False.
        Try
            ' File version of the executing assembly, compared as a string, so any difference
            ' counts as a new version.
            Dim strNeueVersion As String = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location).FileVersion
            Dim imp As New ELOObject

            ' The log file is deleted first, so each start begins a fresh log.
            Log.DeleteLogFile()

            Log.WriteInLogFile("---[Archivierung_Starten]---", Log.TypeFunction.FunctionBegin)
            Log.WriteInLogFile("Version=" & imp.ELOVorgaben.Version & "(0=Office/1=Professional)", Log.TypeFunction.Log)
            Log.WriteInLogFile("WindowState=" & intTypeWindow & "(0=Max/1=Min/2=Normal)", Log.TypeFunction.Log)
            Log.WriteInLogFile("LetzteVersion=" & strLetzteVersion, Log.TypeFunction.Log)
            Log.WriteInLogFile("User=" & imp.ELOVorgaben.Name, Log.TypeFunction.Log)
            ' The password is written only as asterisks.
            Log.WriteInLogFile("PW=***", Log.TypeFunction.Log)
            Log.WriteInLogFile("Archiv=" & imp.ELOVorgaben.Archiv, Log.TypeFunction.Log)
            Log.WriteInLogFile("NewLogin=" & blnNewLogin, Log.TypeFunction.Log)
            Log.WriteInLogFile("ELOVersionierungAktiv=" & blnELOVersionierungAktiv, Log.TypeFunction.Log)
            ' Overrides the versioning flag that Starten copied from the settings.
            _ELOVersionierungAktiv = blnELOVersionierungAktiv
            If (blnNewLogin) Then
                System.Windows.Forms.Application.DoEvents()
                imp.Logout(ELOObject.LogoutOption.LOGOUTNOQUIT)
            End If
            System.Windows.Forms.Application.DoEvents()
            imp.Login()
            imp.EloWindow(intTypeWindow)
            ' NeueDLLVersion runs only when the versions differ. The ByRef value is updated
            ' afterwards in either case.
            If strNeueVersion <> strLetzteVersion Then
                Log.WriteInLogFile("NeueVersion=" & strNeueVersion, Log.TypeFunction.Log)
                'Struktur anlegen
                ELOStructObj.NeueDLLVersion(strNeueVersion, strLetzteVersion)
            End If
            strLetzteVersion = strNeueVersion
            Archvierung_Starten = True
        Catch ex As Exception
            ' In VB.NET, Err also reflects the caught exception, so the usual error logger can be
            ' called here.
            Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
            Archvierung_Starten = False
        Finally
            ' The end log line is written in every case, also after an error.
            Log.WriteInLogFile("---[Archivierung_Starten]---", Log.TypeFunction.FunctionEnd)
        End Try
    End Function


End Class
